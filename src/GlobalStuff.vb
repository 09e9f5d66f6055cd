Imports System.Windows.Forms
Imports U3Dbinread.UnModel

Public Module GlobalStuff

    Public CurModel As Model
    ''' <summary>
    ''' Used as the upper bound of the texture arrays in GLViewControl.
    ''' </summary>
    Public NumTexSlots As Byte = 9 ' slots 0..8


    Public ReadOnly Property CurFrame() As Integer
        Get
            ' CInt throws OverflowException if the UInt32 frame exceeds Integer.MaxValue.
            Return CInt(GLView.FrameToDraw)
        End Get
    End Property

    Public ReadOnly Property GLView() As GLViewControl
        Get
            Return My.Forms.Form1.myGLView
        End Get
    End Property


    ' file writing
    Public Sub SaveOBJ(ByVal model As Model, ByVal file As String, Optional ByVal SwapYZ As Boolean = False, Optional ByVal frame As UInt32 = 0)
        ' FileMode.Create truncates an existing file, and FileShare.Read lets other readers open
        ' it while it is written.
        Using strm As New System.IO.StreamWriter(New System.IO.FileStream(file, IO.FileMode.Create, IO.FileAccess.ReadWrite, IO.FileShare.Read))
        ' Lines end with LF only, not CRLF.
        strm.NewLine = vbLf

        ' export the vertices
        Dim vert As Vector
        Dim i As Integer
        Dim x!, y!, z!
        For i = 0 To model.VertCount - 1
            ' Positions come from the given frame, with sub-frame 0.
            vert = model.GetVert(frame, CUInt(i), 0)
            x = vert.X : y = vert.Y : z = vert.Z
            If SwapYZ Then Swap(y, z)
            strm.WriteLine("v " & NumToStr(x) & " " & NumToStr(y) & " " & NumToStr(z))
        Next

        ' export the uv coords
        For i = 0 To model.PolyList.Count - 1
            ' Each polygon writes three unshared vt lines, in PolyList order, and the f lines
            ' below depend on that order.
            strm.WriteLine("vt " & NumToStr(model.PolyList.Item(i).UV1.U) & " " & NumToStr(model.PolyList.Item(i).UV1.V))
            strm.WriteLine("vt " & NumToStr(model.PolyList.Item(i).UV2.U) & " " & NumToStr(model.PolyList.Item(i).UV2.V))
            strm.WriteLine("vt " & NumToStr(model.PolyList.Item(i).UV3.U) & " " & NumToStr(model.PolyList.Item(i).UV3.V))
        Next

        ' export the faces
        For i = 0 To model.PolyList.Count - 1
            ' write a g header at the start and whenever the material changes
            If i = 0 OrElse Not model.SameMaterial(i, i - 1) Then strm.WriteLine("g " & model.PolyList.Item(i).GetGSyntax)

            ' OBJ indices are 1-based, so vertex numbers get +1. Texture coordinates are numbered
            ' per polygon: polygon i uses vt i*3+1 to i*3+3, e.g. polygon 2 uses 7, 8 and 9.
            strm.WriteLine("f " & CStr(model.PolyList.Item(i).Vert1 + 1) & "/" & CStr(i * 3 + 1) & _
                           " " & CStr(model.PolyList.Item(i).Vert2 + 1) & "/" & CStr(i * 3 + 2) & _
                           " " & CStr(model.PolyList.Item(i).Vert3 + 1) & "/" & CStr(i * 3 + 3))
        Next

        End Using
    End Sub

    ' returns TRUE if none are selected
    Public Function NoPolysSelected() As Boolean
        Dim i As Integer
        ' An empty polygon list also returns True.
        For i = 0 To CurModel.PolyList.Count - 1
            If CurModel.PolyList.Item(i).IsSelected Then Return False
        Next
        Return True
    End Function

    Public Function LoadBitmap(ByVal file As String) As System.Drawing.Bitmap
        Dim bmp As System.Drawing.Bitmap = Nothing
        Try
            bmp = FreeImageAPI.FreeImage.LoadBitmap(file, FreeImageAPI.FREE_IMAGE_LOAD_FLAGS.DEFAULT, FreeImageAPI.FREE_IMAGE_FORMAT.FIF_UNKNOWN)
        Catch
            ' for some reason, FreeImageAPI fails on small bitmaps, so we use the default net image loader
            Try
                bmp = CType(Bitmap.FromFile(file), Bitmap)
            Catch
                MessageBox.Show("Can't open image.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Try
        ' Returns Nothing when both loaders fail, after the error box has been shown.
        Return bmp
    End Function

    ' ===================
    ' events and delegates
    ' ===================
    '
    ' --- INSTRUCTIONS ---
    '
    ' NOTE: do not add events into these classes, but create a new one instead,
    '       otherwise the handlers will be lost
    '
    ' NOTE2: passing object references can be tricky:
    '        _ObjectCallingEvent.Referrers.EventName() is not updated when the original reference (_ObjectCallingEvent)
    '       changes (e.g. Dim X = _ObjectCallingEvent or _ObjectCallingEvent = (some other object) )
    '
    ' TIP: be sure to place a [Public WithEvents EventInstanceName As EventsClass] in the sending class
    '      if we don't know who is the sender, we use [AddHandler EventsClass.EventName, AddressOf EventHandler]
    '
    Public WithEvents GlobalEvents As New EventsClass()
    Public Class EventsClass
        Event OnModelLoaded()
        Public Sub ModelLoaded()
            RaiseEvent OnModelLoaded()
        End Sub

        Event OnModelUpdated()
        Public Sub ModelUpdated()
            RaiseEvent OnModelUpdated()
        End Sub

        Event OnTexturesUpdated()
        Public Sub TexturesUpdated()
            RaiseEvent OnTexturesUpdated()
        End Sub

        Event OnSelectionUpdated()
        Public Sub SelectionUpdated()
            RaiseEvent OnSelectionUpdated()
        End Sub

    End Class

End Module
