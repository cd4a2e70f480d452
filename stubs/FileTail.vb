' Helper of the stand-ins that watch a text file (the scanner, the CORE's input file): the
' complete lines appended to the file since the last look.
Imports System.IO

Friend Class FileTail
    Private ReadOnly _path As String
    Private _pos As Long
    Private _pending As String = ""

    ' Starts at the file's current end, so the lines already there don't count.
    Friend Sub New(path As String)
        _path = path
        _pos = If(File.Exists(path), New FileInfo(path).Length, 0)
    End Sub

    ' A line counts once its newline is there; a file that was emptied is read from the top.
    Friend Function NewLines() As String()
        Using fs As New FileStream(_path, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
            If fs.Length < _pos Then
                _pos = 0
                _pending = ""
            End If
            If fs.Length > _pos Then
                fs.Position = _pos
                Dim buf(CInt(fs.Length - _pos) - 1) As Byte
                _pos += fs.Read(buf, 0, buf.Length)
                _pending &= System.Text.Encoding.UTF8.GetString(buf)
            End If
        End Using
        Dim lines = _pending.Split(ControlChars.Lf)
        _pending = lines.Last()
        Return lines.Take(lines.Length - 1).Select(Function(l) l.Trim()).Where(Function(l) l <> "").ToArray()
    End Function
End Class
