' Stand-in for the barcode scanner SDK (a device that can't be had): the text file scanner.txt in the
' application folder is the scanner; each non-empty line appended after Open is one barcode read.
Imports System.IO
Imports System.Threading

Namespace RenleTro.Zebra.BarcodeEngine

    Public Class scanner
        Public Property GUID As String
        Public Property ScannerId As String
        Public Property ModelNumber As String
        Public Property SerialNumber As String
    End Class

    Public Class BarcodeScanData
        Private ReadOnly _data As String

        Public Sub New(data As String)
            _data = data
        End Sub

        Public Function BarcodeData() As String
            Return _data
        End Function
    End Class

    Public Class CMDGetPairingBarcode
        Public Enum Protocol
            Scanning_Series_1
        End Enum
        Public Enum DefaultOption
            AllCharacter_DefaultValue
        End Enum
        Public Enum ImageSize
            Big
        End Enum
    End Class

    Public Class BarcodeEngine
        Public Delegate Sub ScannerConnectionChangeDelegate(m As scanner, connected As Boolean)
        Public Delegate Sub BarcodeReadDelegate(m As scanner, barcode As BarcodeScanData)

        Public Event ScannerConnectionChange As ScannerConnectionChangeDelegate
        Public Event BarcodeRead As BarcodeReadDelegate

        Private _scanner As scanner
        Private _poller As Thread
        Private _closing As Boolean

        Public ReadOnly Property NumberOfConnectedScanners As Integer
            Get
                Return If(_scanner Is Nothing, 0, 1)
            End Get
        End Property

        Public Function ConnectedScanners() As List(Of scanner)
            Dim list As New List(Of scanner)
            If _scanner IsNot Nothing Then list.Add(_scanner)
            Return list
        End Function

        Public Sub Open()
            Dim scanFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "scanner.txt")
            If Not File.Exists(scanFile) Then File.WriteAllText(scanFile, "")
            _scanner = New scanner With {.GUID = Guid.NewGuid().ToString(), .ScannerId = "1", .ModelNumber = "text file", .SerialNumber = scanFile}
            _closing = False
            Dim tail As New FileTail(scanFile)
            _poller = New Thread(Sub() Poll(tail, _scanner)) With {.IsBackground = True, .Name = "BarcodeEngine"}
            _poller.Start()
            RaiseEvent ScannerConnectionChange(_scanner, True)
        End Sub

        ' A file scanner shows no pairing bar code.
        Public Sub UpdateScanToConnectImage(protocol As CMDGetPairingBarcode.Protocol, opt As CMDGetPairingBarcode.DefaultOption, size As CMDGetPairingBarcode.ImageSize)
        End Sub

        Public Sub Close()
            If _scanner Is Nothing Then Return
            Dim old = _scanner
            _closing = True
            _poller.Join()
            _scanner = Nothing
            RaiseEvent ScannerConnectionChange(old, False)
        End Sub

        ' Each complete line appended to the file is one read.
        Private Sub Poll(tail As FileTail, scn As scanner)
            Do Until _closing
                Thread.Sleep(150)
                For Each line In tail.NewLines()
                    RaiseEvent BarcodeRead(scn, New BarcodeScanData(line))
                Next
            Loop
        End Sub
    End Class

End Namespace
