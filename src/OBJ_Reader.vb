' Parses a Wavefront OBJ text file into vertex, UV and face lists, then splits faces into
' triangles on request. The constructor reads the file once, line by line, and acts only on lines
' starting with "v ", "vt ", "f " or "g ". Faces store zero-based indices into VertexList and
' UVList, plus the group in effect when they were read. PolygonToTris fans one stored face into
' triangles and resolves its UV indices through GetUV.
Imports U3Dbinread.Utils
Imports U3Dbinread.UnModel

Public Class OBJ
    Public VertexList As New List(Of Vector)
    Public UVList As New List(Of UV)
    Public PolyList As New List(Of OBJPolygon)

    Public Sub New(ByVal file As String)
        Dim group As Integer
        Dim groupname As String = ""
        Using reader As New IO.StreamReader(New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read))
        Do While reader.EndOfStream = False
            Dim line As String = reader.ReadLine
            If line.StartsWith("v ") Then
                Dim vert As New Vector
                ' Token 0 is the "v" keyword, so coordinates start at index 1, and any tokens
                ' after the third coordinate are ignored.
                Dim dsplit As String() = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                vert.X = StrToNum(dsplit(1))
                vert.Y = StrToNum(dsplit(2))
                vert.Z = StrToNum(dsplit(3))
                VertexList.Add(vert)
            ElseIf line.StartsWith("vt ") Then
                Dim uvco As New UV
                Dim dsplit As String() = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                uvco.U = StrToNum(dsplit(1))
                uvco.V = StrToNum(dsplit(2))
                UVList.Add(uvco)
            ElseIf line.StartsWith("f ") Then
                Dim poly As New OBJPolygon
                Dim dsplit As String() = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                ' Starts at 1 to skip the "f" keyword; each remaining token looks like "v", "v/vt"
                ' or "v/vt/vn".
                For vert As Integer = 1 To dsplit.GetUpperBound(0)
                    If dsplit(vert) <> "" Then
                        Dim sdsplit As String() = dsplit(vert).Split(New Char() {"/"c})
                        Dim objv As OBJVertex
                        ' OBJ indices are one-based, so "5/3" becomes VertNum 4 and UVNum 2.
                        objv.VertNum = sdsplit(0) - 1
                        If sdsplit.Length > 1 AndAlso sdsplit(1) <> "" Then
                            objv.UVNum = sdsplit(1) - 1
                        Else
                            ' A face corner with no UV index points at UV 0, which GetUV turns
                            ' into (0,0) when UVList is empty.
                            objv.UVNum = 0
                        End If
                        poly.Vertices.Add(objv)
                    End If
                Next
                ' Faces read before any "g" line get group 0, and faces after the first "g" get
                ' group 1.
                poly.GroupNum = group
                poly.GroupName = groupname
                PolyList.Add(poly)
            ElseIf line.StartsWith("g ") Then
                groupname = line.Substring(2)
                group += 1
            End If
        Loop
        End Using
    End Sub

    Function GetUV(ByVal index As Integer) As UV
        ' Only the upper bound is checked, so any index at or past Count yields (0,0).
        If index < UVList.Count Then
            Return UVList(index)
        Else
            Return New UV(0, 0)
        End If
    End Function

    ''' <summary>
    ''' Converts a given polygon into triangles.
    ''' </summary>
    ''' <param name="polyNum">Umm, the polygon number to convert.</param>
    ''' <param name="groupMode">The group treatment method to use when converting the polygon.</param>
    ''' <returns>Triangles that make up the polygon.</returns>
    Public Function PolygonToTris(ByVal polyNum As Integer, ByVal groupMode As GroupTreatment) As Triangle()
        Dim input As OBJPolygon = PolyList(polyNum)
        ' A face with n vertices gives n-2 triangles; for a quad, that is (0,1,2) and (0,2,3).
        Dim result(input.Vertices.Count - 2 - 1) As Triangle
        For i As Integer = 0 To input.Vertices.Count - 2 - 1
            result(i).Vert1 = input.Vertices(0).VertNum
            result(i).Vert2 = input.Vertices(i + 1).VertNum
            result(i).Vert3 = input.Vertices(i + 2).VertNum
            result(i).UV1 = GetUV(input.Vertices(0).UVNum)
            result(i).UV2 = GetUV(input.Vertices(i + 1).UVNum)
            result(i).UV3 = GetUV(input.Vertices(i + 2).UVNum)
            ' With Ignore, neither group field is applied and TextureNum keeps its default.
            If groupMode = GroupTreatment.GroupsToTexSlots Then
                result(i).TextureNum = input.GroupNum
            ElseIf groupMode = GroupTreatment.GSyntax Then
                result(i).SetGSyntax(input.GroupName)
            End If
        Next
        Return result
    End Function

    Enum GroupTreatment
        Ignore
        GroupsToTexSlots
        GSyntax
    End Enum
End Class

Public Class OBJPolygon
    Public Vertices As New List(Of OBJVertex)
    Public GroupNum As Integer
    Public GroupName As String
End Class
