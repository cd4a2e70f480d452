''' <summary>
''' Names of the three Boolean status columns of the components grid.
''' </summary>
Public Class Config
    Public Const PrmTagReportErrorPrint As String = "ErrorPrint"
    Public Const PrmTagReportPrintedOff As String = "PrintedOff"
    Public Const PrmTagReportScanSuccess As String = "ScanSuccess"
End Class
