''' <summary>
''' The program's settings, kept in the exe's .config file by Westwind's AppConfiguration.
''' </summary>
Public Class App

    Public Shared ReadOnly Configuration As ApplicationConfiguration = CreateConfiguration()

    Private Shared Function CreateConfiguration() As ApplicationConfiguration
        Dim config As New ApplicationConfiguration()
        config.Initialize()
        Return config
    End Function

End Class

Public Class ApplicationConfiguration
    Inherits Westwind.Utilities.Configuration.AppConfiguration

    Public Property VerboseLoggingEnabled As Boolean = False
    Public Property StationName As String = "LABEL STATION 1"
    'Path of the CORE service's data file (the stand-in in stubs/ reads it)
    Public Property CoreEndPointName As String = "CoreData.xml"
    Public Property PrinterIPAddress As String = "127.0.0.1"
    'SHA-256 of the Options password
    Public Property InstalledResourceCode As String = "18ef08df23a6c885ca42353ba78b11f7cb0f3cc567586121390ebbec9ff22a9b"
    Public Property Max_Tags_On_Screen As Integer = 10
    Public Property Bounds As Rectangle = Rectangle.Empty
    Public Property WindowState As FormWindowState = FormWindowState.Normal
    Public Property Previous_Time_Interval As DateTime = DateTime.MinValue

End Class
