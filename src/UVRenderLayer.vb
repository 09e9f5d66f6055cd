Option Explicit On
Option Strict On

' Holds info about an OBJ's vert
Public Structure OBJVertex
    ''' <summary>
    ''' Position and UV are indexed separately, so one position can carry several UVs.
    ''' </summary>
    Public VertNum As Integer
    Public UVNum As Integer
End Structure

' Miscellaneous params for UV Render Layer.
Public Structure UVRenderParams
    Public Width As Integer
    Public Height As Integer
End Structure
