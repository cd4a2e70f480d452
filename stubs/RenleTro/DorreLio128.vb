' Stand-in for the 128-bit RFID tag structure library: packs a tag's fields into 128 bits (32 hex digits)
' and decodes them back.
Imports System.Text

Namespace CabineTRACK.DorreLio.TagStructure

    ' Bit layout, most significant bit first (3+3+4+10+10+8+6+8+6+20+7+8+14+7+14 = 128 bits):
    '   header 3 (always 101b) | filter 3 | tag type 4 | colour 10 | style 10 |
    '   height inches 8 | height 32nds 6 | width inches 8 | width 32nds 6 |
    '   job 20 | department 7 (one ASCII char, 0 = none) | line 8 |
    '   assembly 14 | vendor pallet id 7 (one ASCII char, 0 = none) | component 14
    Public Class DorreLio128
        Public Enum FilterValues
            Unspecified = 0
        End Enum

        Private Const HEADER As Integer = 5
        Private Shared ReadOnly Bits() As Integer = {3, 3, 4, 10, 10, 8, 6, 8, 6, 20, 7, 8, 14, 7, 14}
        Private Shared ReadOnly Names() As String = {"header", "filterValue", "tagType", "colorCode", "style", "heightIN", "height32nd",
            "widthIN", "width32nd", "jobNbr", "department", "lineNbr", "assemblyNbr", "vendorPalletId", "component"}
        Private ReadOnly _v() As Integer   ' field values in layout order

        ' heightIN / widthIN keep only the whole inches (truncated). A value that does not fit its bits throws.
        Public Sub New(filterValue As FilterValues, tagType As Integer, colorCode As Integer, style As Integer,
                       heightIN As Double, height32nd As Integer, widthIN As Double, width32nd As Integer,
                       jobNbr As Integer, department As String, lineNbr As Integer, assemblyNbr As Integer,
                       vendorPalletId As String, component As Integer)
            _v = {HEADER, filterValue, tagType, colorCode, style, CInt(Math.Truncate(heightIN)), height32nd,
                  CInt(Math.Truncate(widthIN)), width32nd, jobNbr, CharCode(department), lineNbr, assemblyNbr,
                  CharCode(vendorPalletId), component}
            For i = 0 To Bits.Length - 1
                If _v(i) < 0 OrElse _v(i) >= (1 << Bits(i)) Then Throw New ArgumentOutOfRangeException(Names(i))
            Next
        End Sub

        Public ReadOnly Property FilterValue As FilterValues
            Get
                Return CType(_v(1), FilterValues)
            End Get
        End Property
        Public ReadOnly Property TagType As Integer
            Get
                Return _v(2)
            End Get
        End Property
        Public ReadOnly Property ColorCode As Integer
            Get
                Return _v(3)
            End Get
        End Property
        Public ReadOnly Property Style As Integer
            Get
                Return _v(4)
            End Get
        End Property
        Public ReadOnly Property HeightIN As Integer
            Get
                Return _v(5)
            End Get
        End Property
        Public ReadOnly Property Height32nd As Integer
            Get
                Return _v(6)
            End Get
        End Property
        Public ReadOnly Property WidthIN As Integer
            Get
                Return _v(7)
            End Get
        End Property
        Public ReadOnly Property Width32nd As Integer
            Get
                Return _v(8)
            End Get
        End Property
        ' job "-" department line, e.g. "12345-B7" or "24018-12".
        Public ReadOnly Property JobNbr As String
            Get
                Return _v(9) & "-" & CharText(_v(10)) & _v(11)
            End Get
        End Property
        Public ReadOnly Property AssemblyPrefix As Integer
            Get
                Return _v(12)
            End Get
        End Property
        Public ReadOnly Property AssemblySuffix As String
            Get
                Return CharText(_v(13))
            End Get
        End Property
        Public ReadOnly Property Component As Integer
            Get
                Return _v(14)
            End Get
        End Property

        ' The 128 bits as 32 upper-case hex digits.
        Public Function GetHexString() As String
            Dim b As New StringBuilder
            For i = 0 To Bits.Length - 1
                b.Append(Convert.ToString(_v(i), 2).PadLeft(Bits(i), "0"c))
            Next
            Dim hex As New StringBuilder
            For i = 0 To 127 Step 4
                hex.Append(Convert.ToInt32(b.ToString(i, 4), 2).ToString("X"))
            Next
            Return hex.ToString()
        End Function

        ' Nothing unless the text is 32 hex digits carrying this tag's header.
        Public Shared Function TryConvertTagHexToDorreLio128(hex As String) As DorreLio128
            If hex Is Nothing OrElse hex.Length <> 32 OrElse Not hex.All(AddressOf Uri.IsHexDigit) Then Return Nothing
            Dim b = String.Concat(hex.Select(Function(c) Convert.ToString(Convert.ToInt32(c.ToString(), 16), 2).PadLeft(4, "0"c)))
            Dim v(Bits.Length - 1) As Integer, pos = 0
            For i = 0 To Bits.Length - 1
                v(i) = Convert.ToInt32(b.Substring(pos, Bits(i)), 2)
                pos += Bits(i)
            Next
            If v(0) <> HEADER Then Return Nothing
            Return New DorreLio128(CType(v(1), FilterValues), v(2), v(3), v(4), v(5), v(6), v(7), v(8), v(9), CharText(v(10)),
                                   v(11), v(12), CharText(v(13)), v(14))
        End Function

        ' The tag's 32-hex EPC (upper case) from the end of the text, or Nothing when that is no such tag.
        Public Shared Function TryConvertTagHexToEPCEncoding(text As String) As String
            If text Is Nothing OrElse text.Length < 32 Then Return Nothing
            Dim hex = text.Substring(text.Length - 32).ToUpperInvariant()
            Return If(TryConvertTagHexToDorreLio128(hex) Is Nothing, Nothing, hex)
        End Function

        ' "" -> 0, one character -> its code, anything longer -> -1 (fails the range check).
        Private Shared Function CharCode(s As String) As Integer
            If String.IsNullOrEmpty(s) Then Return 0
            Return If(s.Length = 1, AscW(s(0)), -1)
        End Function

        Private Shared Function CharText(code As Integer) As String
            Return If(code = 0, "", ChrW(code).ToString())
        End Function
    End Class

    ' The real library picks a decoder by tag header; DorreLio128 is the only tag here and checks its own
    ' header, so registering has nothing to add.
    Public Class DorreLio128Factory
        Public Shared Sub Register()
        End Sub
    End Class

End Namespace
