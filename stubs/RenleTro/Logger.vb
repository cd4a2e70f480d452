' Stand-in for the outside library's application logger: file logging to app.log.
Imports System.IO

Namespace RenleTro.Logger

    ' Ascending severity.
    Public Enum LogLevel
        Verbose
        Verbose_UserAction
        Info
        Normal
        Warning
        [Error]
        Exception
        Critical
    End Enum

    ' Writes messages at or above its level to app.log in the application folder.
    ' Two loggers of the same level are equal.
    Public Class FileLogger
        Public ReadOnly Property Level As LogLevel

        Public Sub New(level As LogLevel)
            Me.Level = level
        End Sub

        Friend Function Accepts(msgLevel As LogLevel) As Boolean
            Return msgLevel >= Level
        End Function

        Friend Sub Write(msgLevel As LogLevel, message As String)
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "app.log"),
                               String.Format("{0:yyyy-MM-dd HH:mm:ss.fff} [{1}] {2}", DateTime.Now, msgLevel, message) & Environment.NewLine)
        End Sub

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim other = TryCast(obj, FileLogger)
            Return other IsNot Nothing AndAlso other.Level = Level
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return Level.GetHashCode()
        End Function
    End Class

    Public NotInheritable Class AppLogger
        Private Shared ReadOnly Loggers As New List(Of FileLogger)

        Public Shared Sub Add(logger As FileLogger)
            SyncLock Loggers
                If Not Loggers.Contains(logger) Then Loggers.Add(logger)
            End SyncLock
        End Sub

        Public Shared Sub Remove(logger As FileLogger)
            SyncLock Loggers
                Loggers.Remove(logger)
            End SyncLock
        End Sub

        ' The message is written once, by the first logger that accepts its level.
        Public Shared Sub LogMsg(level As LogLevel, format As String, ParamArray args() As Object)
            SyncLock Loggers
                Dim target = Loggers.FirstOrDefault(Function(l) l.Accepts(level))
                If target IsNot Nothing Then target.Write(level, String.Format(format, args))
            End SyncLock
        End Sub
    End Class

End Namespace
