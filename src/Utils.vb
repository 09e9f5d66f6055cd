Option Explicit On
Option Strict On

Imports System.IO
Imports System.Text

Module Utils

    ' Makes a byte value out of any uint.
    Public Function WrapByte(ByVal val As UInteger) As Byte
        ' Example: 300 gives 44.
        Return CType(CType(val, Long) Mod 256, Byte)
    End Function

    ' If called and val1 > 0, behaves eactly like :
    '   Return (val1 Mod val2)
    ' Otherwise this version returns a positive real number.
    Public Function Mod2(ByVal val1 As Double, ByVal val2 As Double) As Double
        ' Zero and exact negative multiples give val2, not 0: Mod2(0, 4) = 4 and Mod2(-1, 4) = 3.
        If (val1 > 0) Then Return (val1 Mod val2)
        Return (val2 - Math.Abs(val1 Mod val2))
    End Function

    ' Converts a Double to a String using invariant culture, rounded to 8 decimals
    Public Function NumToStr(ByVal val As Double) As String
        ' Math.Round rounds halves to even. Example: 1.234567891 gives "1.23456789".
        Return ((Math.Round(val * 100000000) * 0.00000001).ToString(Globalization.CultureInfo.InvariantCulture))
    End Function

    ' Converts a String to a Double using invariant culture
    Public Function StrToNum(ByVal str As String) As Double
        ' Throws FormatException on bad text. Commas are accepted as thousands separators, so
        ' "1,5" parses as 15.
        Return (Double.Parse(str, Globalization.CultureInfo.InvariantCulture))
    End Function

    ' Returns the fractional part of a number.
    Public Function Frac(ByVal num As Double) As Double
        ' Always 0 or more and below 1: Frac(-1.25) = 0.75.
        Return (num - Math.Floor(num))
    End Function

    ' Returns first integer that appears after the string "after" within string "text", or -1 if no match.
    ' Not case-sensitive.  "tex6" would return 6.  
    Public Function GetNumberAfter(ByVal text As String, ByVal after As String) As Integer
        ' Only the first match is used, so "G_Tex_Tex3" returns -1. Example: "G_Tex12_Color3" with
        ' "_Tex" gives 12.
        Dim ip As Integer = text.IndexOf(after, StringComparison.OrdinalIgnoreCase)
        If (ip = -1) Then Return -1

        ip += after.Length
        Dim end_ip As Integer = 0
        While ((ip + end_ip < text.Length) AndAlso (IsDigit(text.Chars(ip + end_ip))))
            end_ip += 1
        End While

        If (end_ip = 0) Then Return -1
        ' Digit runs beyond Integer range make CInt throw.
        Return CInt(text.Substring(ip, end_ip))
    End Function

    ' Returns true if c is 0-9
    Public Function IsDigit(ByVal c As Char) As Boolean
        ' ASCII digits only, unlike Char.IsDigit.
        Return (Array.IndexOf(New Char() {"0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c}, c) > -1)
    End Function

    ' Returns true if 'fragment' is found anywhere in 'text'.  Not case sensitive.
    Public Function StrContains(ByVal text As String, ByVal fragment As String) As Boolean
        ' Substring match, so "_Tex" also matches "_Texture".
        Return (text.IndexOf(fragment, StringComparison.OrdinalIgnoreCase) > -1)
    End Function

    ' Swaps two values
    Public Sub Swap(Of T)(ByRef a As T, ByRef b As T)
        Dim temp As T = a
        a = b
        b = temp
    End Sub

    ' Linear interpolation
    Public Function Lerp(ByVal a As Single, ByVal b As Single, ByVal v As Single) As Single
        ' Clamping means the result never extrapolates past a or b.
        v = Math.Max(0, Math.Min(1, v))
        Return ((a * (1 - v)) + (b * v))
    End Function

    ' Added function to read a packed 11:11:10 fixed-point XYZ value
    Public Class BinaryReaderExt
        Inherits System.IO.BinaryReader
        Public Sub New(ByVal input As Stream)
            MyBase.New(input)
        End Sub
        Public Sub New(ByVal input As Stream, ByVal encoding As Encoding)
            MyBase.New(input, encoding)
        End Sub
        Public Function ReadXYZ() As Vector
            ' Bits 0-10 hold X and 11-21 hold Z, in eighths. Bits 22-31 hold Y in quarters.
            Dim val As UInteger = ReadUInt32()
            Dim x As Single = CType((val And 2047) / 8, Single)
            Dim z As Single = CType(((val >> 11) And 2047) / 8, Single)

            ' X and Z decode to -127.875..128, and Y to -128..127.75.
            If (z > 128) Then z -= 256
            If (x > 128) Then x -= 256

            Dim y As Single = CType(((val >> 22) And 1023) / 4, Single)
            If (y >= 128) Then y -= 256

            Return New Vector(x, y, z)
        End Function
    End Class

    ' Added function to write a packed 11:11:10 fixed-point XYZ value
    Public Class BinaryWriterExt
        Inherits System.IO.BinaryWriter
        Public Sub New(ByVal output As Stream)
            MyBase.New(output)
        End Sub
        Public Sub New(ByVal output As Stream, ByVal encoding As Encoding)
            MyBase.New(output, encoding)
        End Sub
        Public Overloads Sub WriteXYZ(ByVal value As Vector)
            ' Negatives wrap in two's complement: X -1 gives -8 And 2047 = 2040, which reads back
            ' as 255 - 256 = -1. Out-of-range values wrap silently.
            Write(((CType(value.X * 8, Integer) And 2047)) Or _
                  ((CType(value.Z * 8, Integer) And 2047) << 11) Or _
                  ((CType(value.Y * 4, Integer) And 1023) << 22))
        End Sub
    End Class

End Module
