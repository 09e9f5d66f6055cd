Option Explicit On
Option Strict On

Imports System.IO

Public Module UnModel

    ' Holds XYZ info
    Public Structure Vector
        Public X As Single
        Public Y As Single
        Public Z As Single

        Public Sub New(ByVal _x As Single, ByVal _y As Single, ByVal _z As Single)
            X = _x
            Y = _y
            Z = _z
        End Sub

        Public Shared Operator =(ByVal lhs As Vector, ByVal rhs As Vector) As Boolean
            ' Exact float comparison on all three axes, so a NaN component never equals itself.
            Return lhs.X = rhs.X And lhs.Y = rhs.Y And lhs.Z = rhs.Z
        End Operator

        Public Shared Operator <>(ByVal lhs As Vector, ByVal rhs As Vector) As Boolean
            Return Not (lhs = rhs)
        End Operator

        Public Shared Operator *(ByVal lhs As Vector, ByVal rhs As Double) As Vector
            Return New Vector(CType(lhs.X * rhs, Single), _
                              CType(lhs.Y * rhs, Single), _
                              CType(lhs.Z * rhs, Single))
        End Operator

        Public Shared Operator *(ByVal lhs As Vector, ByVal rhs As Vector) As Vector
            Return New Vector(lhs.X * rhs.X, _
                              lhs.Y * rhs.Y, _
                              lhs.Z * rhs.Z)
        End Operator

        Public Shared Operator /(ByVal lhs As Vector, ByVal rhs As Vector) As Vector
            Return New Vector(lhs.X / rhs.X, _
                              lhs.Y / rhs.Y, _
                              lhs.Z / rhs.Z)
        End Operator

        Public Shared Operator +(ByVal lhs As Vector, ByVal rhs As Vector) As Vector
            Return New Vector(lhs.X + rhs.X, _
                              lhs.Y + rhs.Y, _
                              lhs.Z + rhs.Z)
        End Operator

        Public Shared Operator -(ByVal lhs As Vector, ByVal rhs As Vector) As Vector
            Return New Vector(lhs.X - rhs.X, _
                              lhs.Y - rhs.Y, _
                              lhs.Z - rhs.Z)
        End Operator
        
    End Structure

    ' Holds UV info
    Public Structure UV
        Public U As Single
        Public V As Single

        Public Sub New(ByVal _u As Single, ByVal _v As Single)
            U = _u
            V = _v
        End Sub

        ' Don't check for exact equality in the UV case
        ' as the packed values in .u3d have limited precision.
        Public Shared Operator =(ByVal lhs As UV, ByVal rhs As UV) As Boolean
            ' The tolerance is a fifth of one byte step written by CramUV. Being a tolerance,
            ' this equality is not transitive.
            Return ((Math.Abs(lhs.U - rhs.U) < 0.2 / 255) And _
                    (Math.Abs(lhs.V - rhs.V) < 0.2 / 255))
        End Operator

        Public Shared Operator <>(ByVal lhs As UV, ByVal rhs As UV) As Boolean
            Return Not (lhs = rhs)
        End Operator

    End Structure

    ' Holds info about one triangle of a skin
    Public Structure Triangle
        Public Vert1 As UInteger
        Public Vert2 As UInteger
        Public Vert3 As UInteger
        Public UV1 As UV
        Public UV2 As UV
        Public UV3 As UV
        Public PolyType As Byte          ' OR'ed PolyFlag values.
        Public PolyColor As Byte
        Public TextureNum As Byte
        Public IsSelected As Boolean

        ' Composes a G_Tex1, etc string from poly info
        Public Function GetGSyntax() As String
            ' Example: TextureNum 1, PolyColor 0, PolyType &H12 gives
            ' "G_Tex1_Translucent_FullBright".
            Dim syntax As String = "G"
            syntax &= "_Tex" & CStr(TextureNum)
            If (PolyColor > 0) Then syntax &= "_Color" & CStr(PolyColor)

            ' The low three bits hold one blend mode compared by value. Blend values 5 to 7 add no
            ' suffix. Higher bits are independent flags.
            Dim blend As Integer = (PolyType And 7)
            If (blend = PolyFlags.NTwoSided) Then syntax &= "_TwoSided"
            If (blend = PolyFlags.Translucent) Then syntax &= "_Translucent"
            If (blend = PolyFlags.Masked) Then syntax &= "_Masked"
            If (blend = PolyFlags.Modulated) Then syntax &= "_Modulated"
            If (PolyType And PolyFlags.WeaponTri) > 0 Then syntax &= "_Weapon"
            If (PolyType And PolyFlags.FullBright) > 0 Then syntax &= "_FullBright"
            If (PolyType And PolyFlags.NoCurvy) > 0 Then syntax &= "_NoCurvy"
            If (PolyType And PolyFlags.EnvMap) > 0 Then syntax &= "_Enviro"
            If (PolyType And PolyFlags.NoSmooth) > 0 Then syntax &= "_NoSmooth"

            Return syntax
        End Function

        ' Sets poly info based on a G_Tex1, etc string
        Public Sub SetGSyntax(ByVal text As String)
            ' Text not starting with "G_" leaves the triangle unchanged.
            If (Not text.StartsWith("G_", StringComparison.OrdinalIgnoreCase)) Then Return

            Dim tex As Integer = GetNumberAfter(text, "_Tex")
            Dim color As Integer = GetNumberAfter(text, "_Color")
            If (color = -1) Then color = 0
            Dim flags As PolyFlags = PolyFlags.Normal
            ' Blend suffixes assign rather than OR, so if several appear the last one checked
            ' wins.
            If (StrContains(text, "_TwoSided")) Then flags = PolyFlags.NTwoSided
            If (StrContains(text, "_Translucent")) Then flags = PolyFlags.Translucent
            If (StrContains(text, "_Masked")) Then flags = PolyFlags.Masked
            If (StrContains(text, "_Modulated")) Then flags = PolyFlags.Modulated
            ' These flag lines must follow the blend lines, which overwrite flags.
            If (StrContains(text, "_Weapon")) Then flags = flags Or PolyFlags.WeaponTri
            If (StrContains(text, "_FullBright")) Then flags = flags Or PolyFlags.FullBright
            If (StrContains(text, "_NoCurvy")) Then flags = flags Or PolyFlags.NoCurvy
            If (StrContains(text, "_Enviro")) Then flags = flags Or PolyFlags.EnvMap
            If (StrContains(text, "_NoSmooth")) Then flags = flags Or PolyFlags.NoSmooth

            ' A missing _Tex number gives -1, which makes CByte throw before any field changes.
            TextureNum = CByte(tex)
            PolyColor = CByte(color)
            PolyType = CByte(flags)
        End Sub

    End Structure

    ' A model object -- basic u3d-style container
    Public Class Model
        ''' <summary>
        ''' Indexed (frame, vertex).
        ''' </summary>
        Public Verts(,) As Vector
        Public PolyList As List(Of Triangle)
        Public GouraudValues() As Byte

        Public Sub New()
            ' Bounds of -1 give zero-length dimensions, so FrameCount and VertCount are 0 until
            ' AllocVerts.
            ReDim Verts(-1, -1)
            PolyList = New List(Of Triangle)
        End Sub

        ' Reads a model back from what Save writes. With an empty animFile only the polygons are
        ' read.
        Public Sub New(ByVal dataFile As String, ByVal animFile As String)
            Me.New()
            Dim numVerts As Integer
            Using file As New BinaryReader(New FileStream(dataFile, FileMode.Open, FileAccess.Read, FileShare.Read))
                Dim numPolys As Integer = file.ReadUInt16()
                numVerts = file.ReadUInt16()
                file.ReadBytes(44)

                For i As Integer = 1 To numPolys
                    Dim tri As New Triangle
                    ' Wedges come in 3, 2, 1 order, as Save writes them.
                    tri.Vert3 = file.ReadUInt16()
                    tri.Vert2 = file.ReadUInt16()
                    tri.Vert1 = file.ReadUInt16()
                    tri.PolyType = file.ReadByte()
                    tri.PolyColor = file.ReadByte()
                    tri.UV3 = ReadUV(file)
                    tri.UV2 = ReadUV(file)
                    tri.UV1 = ReadUV(file)
                    tri.TextureNum = file.ReadByte()
                    file.ReadByte()
                    PolyList.Add(tri)
                Next
            End Using

            If animFile = "" Then Return
            Using file As New BinaryReaderExt(New FileStream(animFile, FileMode.Open, FileAccess.Read, FileShare.Read))
                Dim numFrames As Integer = file.ReadUInt16()
                Dim frameSize As Integer = file.ReadUInt16()
                ReDim Verts(numFrames - 1, numVerts - 1)

                For f As Integer = 0 To numFrames - 1
                    For v As Integer = 0 To numVerts - 1
                        Verts(f, v) = file.ReadXYZ()
                    Next
                    ' A frame may hold more bytes than its vertices need.
                    file.ReadBytes(frameSize - numVerts * 4)
                Next
            End Using
        End Sub

        ' Reads a UV written by CramUV, V stored flipped.
        Private Shared Function ReadUV(ByVal file As BinaryReader) As UV
            Dim u As Single = CSng(file.ReadByte() / 255)
            Return New UV(u, CSng(1 - file.ReadByte() / 255))
        End Function

        ' Writes out this model's data file and animation file.
        Public Sub Save(ByVal dataFile As String, ByVal animFile As String)

            ' Data file: poly and vert counts as UShort, 44 zero bytes, then 16 bytes per
            ' triangle. Ten triangles give 4 + 44 + 160 = 208 bytes.
            Using file As New BinaryWriter(New FileStream(dataFile, FileMode.Create, FileAccess.ReadWrite, FileShare.Read))
                ' CType to UShort throws above 65535.
                file.Write(CType(PolyList.Count, UShort))
                file.Write(CType(VertCount, UShort))

                For f As Integer = 1 To 44
                    file.Write(Convert.ToByte(0))
                Next

                For i As Integer = 0 To PolyList.Count - 1
                    Dim tri As Triangle = PolyList(i)
                    ' Wedges go out in 3, 2, 1 order. The UV bytes below follow the same order, so
                    ' each vertex keeps its UV.
                    file.Write(CType(tri.Vert3, UShort))
                    file.Write(CType(tri.Vert2, UShort))
                    file.Write(CType(tri.Vert1, UShort))
                    file.Write(tri.PolyType)
                    file.Write(tri.PolyColor)
                    file.Write(CramUV(tri.UV3.U))
                    ' V is stored flipped: V 0.25 is written as CramUV(0.75) = 191.
                    file.Write(CramUV(1 - tri.UV3.V))
                    file.Write(CramUV(tri.UV2.U))
                    file.Write(CramUV(1 - tri.UV2.V))
                    file.Write(CramUV(tri.UV1.U))
                    file.Write(CramUV(1 - tri.UV1.V))
                    file.Write(tri.TextureNum)
                    ' Padding that completes the 16-byte record.
                    file.Write(CType(0, Byte))
                Next
            End Using

            ' Anim file: frame count, then bytes per frame as UShort. Each packed vertex is 4
            ' bytes, so 100 verts give 400, and more than 16383 verts overflow.
            Using file As New BinaryWriterExt(New FileStream(animFile, FileMode.Create, FileAccess.ReadWrite, FileShare.Read))
                file.Write(CType(FrameCount, UShort))
                file.Write(CType(VertCount * 4, UShort))

                For f As Integer = 0 To FrameCount - 1
                    For v As Integer = 0 To VertCount - 1
                        file.WriteXYZ(GetVert(CType(f, UInteger), CType(v, UInteger)))
                    Next
                Next
            End Using
        End Sub

        ' Crams a UV value to a byte
        Private Function CramUV(ByVal val As Single) As Byte
            ' Clamps to 0..1 before scaling. CType to Byte rounds to nearest: 0.75 gives 191.25,
            ' which becomes 191.
            Return CType(Math.Max(0, Math.Min(1, val)) * 255, Byte)
        End Function


        ' (Re)allocs arrays to hold frame & vert data.
        Public Sub AllocVerts(ByVal numFrames As UInteger, ByVal numVerts As UInteger)
            ' Without Preserve all existing vertex data is discarded. A count of 0 makes the
            ' UInteger subtraction overflow.
            ReDim Verts(CType(numFrames - 1, Integer), CType(numVerts - 1, Integer))
        End Sub

        ' Gets the XYZ coordinate for the given frame and vert.
        ' Optional interp parameter sets the point between frames to return.
        Public Function GetVert(ByVal frame As UInteger, _
                                ByVal vertNum As UInteger, _
                                Optional ByVal interp As Single = 0.0F) As Vector
            ' Never assume the frame will be a good value
            frame = CType(frame Mod FrameCount, UInteger)

            ' Out-of-range vertex numbers return the origin instead of throwing. The frame was
            ' wrapped above: frame 5 of 4 reads frame 1, and a model with no frames throws on that
            ' Mod.
            If (vertNum >= VertCount) Then Return New Vector(0, 0, 0)

            ' GetInterpolatedVert calls back with interp 0, so this does not recurse further.
            If (interp > 0) Then Return GetInterpolatedVert(frame + interp, vertNum)

            Return Verts(CType(frame, Integer), CType(vertNum, Integer))
        End Function

        ' Returns the linearly-interpolated XYZ coord between two frames
        Public Function GetInterpolatedVert(ByVal frame As Single, ByVal vertNum As UInteger) As Vector
            ' The frame after the last wraps to frame 0, so animation loops. With 3 frames, 2.25
            ' blends frame 2 and frame 0 at weight 0.25.
            Dim A As Vector = GetVert(CType(Math.Floor(frame), UInteger), vertNum)
            Dim B As Vector = GetVert(CType(Math.Floor(frame) + 1, UInteger), vertNum)
            Dim dInterp As Single = frame Mod 1
            Return ((A * (1 - dInterp)) + (B * dInterp))
        End Function

        ' Sets the XYZ coordinate for the given frame and vert.
        Public Sub SetVert(ByVal frame As UInteger, ByVal vertNum As UInteger, ByVal vert As Vector)
            ' Unlike GetVert, there is no wrapping or range check here.
            Verts(CType(frame, Integer), CType(vertNum, Integer)) = vert
        End Sub

        ' Returns the given wedge (1, 2 or 3) of a triangle.
        Public Function GetWedge(ByVal triNum As UInteger, ByVal wedgeNum As Byte) As Wedge
            ' Wedges are numbered 1 to 3, not 0 to 2.
            Dim tri As Triangle = PolyList(CType(triNum, Integer))

            If (wedgeNum = 1) Then
                Return New Wedge() With {.UV = tri.UV1, .Vert = tri.Vert1}
            ElseIf (wedgeNum = 2) Then
                Return New Wedge() With {.UV = tri.UV2, .Vert = tri.Vert2}
            ElseIf (wedgeNum = 3) Then
                Return New Wedge() With {.UV = tri.UV3, .Vert = tri.Vert3}
            Else
                Throw New ArgumentException("Wedge must be 1, 2 or 3.")
            End If
        End Function

        ' Replaces the given wedge of a triangle and stores it back in the poly list
        Public Sub SetWedge(ByVal triNum As UInteger, ByVal wedgeNum As Byte, ByVal newWedge As Wedge)
            Dim tri As Triangle = PolyList(CType(triNum, Integer))

            If (wedgeNum = 1) Then
                tri.UV1 = newWedge.UV
                tri.Vert1 = newWedge.Vert
            ElseIf (wedgeNum = 2) Then
                tri.UV2 = newWedge.UV
                tri.Vert2 = newWedge.Vert
            ElseIf (wedgeNum = 3) Then
                tri.UV3 = newWedge.UV
                tri.Vert3 = newWedge.Vert
            Else
                Throw New ArgumentException("Wedge must be 1, 2 or 3.")
            End If

            ' Triangle is a structure, so PolyList returns a copy. Without this store-back the
            ' change is lost.
            PolyList(CType(triNum, Integer)) = tri
        End Sub

        ' Returns the length of the frames array
        Public ReadOnly Property FrameCount() As Integer
            Get
                ' Dimension 0 of Verts is frames.
                Return Verts.GetLength(0)
            End Get
        End Property
        ' Returns the length of the verts array
        Public ReadOnly Property VertCount() As Integer
            Get
                ' Dimension 1 of Verts is vertices.
                Return Verts.GetLength(1)
            End Get
        End Property

        ' Sets (or resets) the model's selection state.
        Public Sub SetSelection(ByVal num As UInteger, ByVal sel As Boolean)
            ' Same copy, modify and store-back as SetWedge.
            Dim p As Triangle = PolyList(CType(num, Integer))
            p.IsSelected = sel
            PolyList(CType(num, Integer)) = p
        End Sub

        ' Sets the poly flags for the given poly.
        Public Sub SetPolyFlags(ByVal num As UInteger, ByVal flags As Byte)
            Dim p As Triangle = PolyList(CType(num, Integer))
            p.PolyType = flags
            PolyList(CType(num, Integer)) = p
        End Sub

        ' Sets the given poly's texture number
        Public Sub SetPolyTex(ByVal num As UInteger, ByVal tex As Byte)
            Dim p As Triangle = PolyList(CType(num, Integer))
            p.TextureNum = tex
            PolyList(CType(num, Integer)) = p
        End Sub

        ' Checks two polys to see if they share a material.
        Public Function SameMaterial(ByVal poly1 As Integer, ByVal poly2 As Integer) As Boolean
            ' Face types & textures have to be the same
            If ((PolyList(poly1).PolyType = PolyList(poly2).PolyType) And _
                (PolyList(poly1).TextureNum = PolyList(poly2).TextureNum) And _
                (PolyList(poly1).PolyColor = PolyList(poly2).PolyColor)) Then Return True
            Return False
        End Function

        Public Shared Function IsPolyTwoSided(ByVal flags As Byte) As Boolean
            ' True for any nonzero blend mode, including translucent, masked and modulated. &H8
            ' alone gives False.
            Return ((flags And &H7) > 0)
        End Function

    End Class

    ' T3D poly op flags.  Yes it kind of sucks.
    Public Enum PolyFlags As Byte
        ''' <summary>
        ''' Values 0 to 4 are exclusive blend modes sharing bits 0 to 2. Masked equals NTwoSided Or
        ''' Translucent, so test them by value on (flags And 7). &amp;H8 upward are single bits.
        ''' </summary>
        Normal = &H0           ' Normal one-sided
        NTwoSided = &H1            ' Make two-sided
        Translucent = &H2            ' Make translucent
        Masked = &H3            ' Make masked
        Modulated = &H4            ' Make modulated
        WeaponTri = &H8            ' Can only be seen when weapons are drawn
        FullBright = &H10           ' Takes full brightness at all times
        NoCurvy = &H20           ' CurvyPro uses this flag internally
        EnvMap = &H40           ' Intended for environment mapping
        NoSmooth = &H80           ' Disable bilinear filtering
    End Enum

    ' Holds the three separate UV/Vert coords that make up a triangle vert
    Public Structure Wedge
        ''' <summary>
        ''' Index into the second dimension of Model.Verts.
        ''' </summary>
        Public Vert As UInteger
        Public UV As UV
    End Structure

End Module
