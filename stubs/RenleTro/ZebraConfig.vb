' Stand-in for the label printer library's printer configuration.
Namespace RenleTro.Zebra

    Public Class ZebraConfig
        Public ReadOnly Property IPAddress As String
        ' The second constructor value; the program always passes False and never reads it.
        Public ReadOnly Property Flag As Boolean

        Public Sub New(ipAddress As String, flag As Boolean)
            Me.IPAddress = ipAddress
            Me.Flag = flag
        End Sub
    End Class

End Namespace
