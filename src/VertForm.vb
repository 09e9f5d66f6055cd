' Fun with vertices -- this is used to examine vert data at a low level.
Public Class VertForm

End Class
