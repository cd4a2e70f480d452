''' <summary>
''' Names of the three Boolean status columns of the components grid.
''' </summary>
Public Class Config
    Public Const PrmTagReportCabZipPrinted As String = "ErrorPrint"
    Public Const PrmTagReportInsPanelPrinted As String = "PrintedOff"
    Public Const PrmTagReportNOTPanelPrinted As String = "ScanSuccess"
End Class
