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
        Private ReadOnly _job As Integer, _department As String, _line As Integer

        Public ReadOnly Property FilterValue As FilterValues
        Public ReadOnly Property TagType As Integer
        Public ReadOnly Property ColorCode As Integer
        Public ReadOnly Property Style As Integer
        Public ReadOnly Property HeightIN As Integer
        Public ReadOnly Property Height32nd As Integer
        Public ReadOnly Property WidthIN As Integer
        Public ReadOnly Property Width32nd As Integer
        Public ReadOnly Property AssemblyPrefix As Integer
        Public ReadOnly Property AssemblySuffix As String
        Public ReadOnly Property Component As Integer

        ' job "-" department line, e.g. "12345-B7" or "24018-12".
        Public ReadOnly Property JobNbr As String
            Get
                Return _job & "-" & _department & _line
            End Get
        End Property

        ' heightIN / widthIN keep only the whole inches (truncated). A value that does not fit its bits throws.
        Public Sub New(filterValue As FilterValues, tagType As Integer, colorCode As Integer, style As Integer,
                       heightIN As Double, height32nd As Integer, widthIN As Double, width32nd As Integer,
                       jobNbr As Integer, department As String, lineNbr As Integer, assemblyNbr As Integer,
                       vendorPalletId As String, component As Integer)
            Me.FilterValue = filterValue : Me.TagType = tagType : Me.ColorCode = colorCode : Me.Style = style
            Me.HeightIN = CInt(Math.Truncate(heightIN)) : Me.Height32nd = height32nd
            Me.WidthIN = CInt(Math.Truncate(widthIN)) : Me.Width32nd = width32nd
            _job = jobNbr : _department = If(department, "") : _line = lineNbr
            AssemblyPrefix = assemblyNbr : AssemblySuffix = If(vendorPalletId, "") : Me.Component = component
            Dim v = Fields()
            For i = 0 To Bits.Length - 1
                If v(i) < 0 OrElse v(i) >= (1 << Bits(i)) Then Throw New ArgumentOutOfRangeException(Names(i))
            Next
        End Sub

        ' Field values in layout order.
        Private Function Fields() As Integer()
            Return {HEADER, FilterValue, TagType, ColorCode, Style, HeightIN, Height32nd, WidthIN, Width32nd,
                    _job, CharCode(_department), _line, AssemblyPrefix, CharCode(AssemblySuffix), Component}
        End Function

        ' The 128 bits as 32 upper-case hex digits.
        Public Function GetHexString() As String
            Dim v = Fields(), b As New StringBuilder
            For i = 0 To Bits.Length - 1
                b.Append(Convert.ToString(v(i), 2).PadLeft(Bits(i), "0"c))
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
            Return If(s = "", 0, If(s.Length = 1, AscW(s(0)), -1))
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
