''' <summary>
''' Builds the ZPL label sent to the Zebra RFID printer.
''' </summary>
Public Class PrinterLabel

    ''' <summary>
    ''' The printed fields on the label, and the EPC written to the RFID inlay (^RFW,H).
    ''' </summary>
    Public Shared Function BuildLabelFormat(ByVal jobName As String, ByVal assemblyNbr As String, ByVal colorDesc As String,
                                            ByVal styleDesc As String, ByVal roomName As String, ByVal notes As String,
                                            ByVal epc As String) As String
        Dim zpl As New System.Text.StringBuilder()
        zpl.AppendLine("^XA")
        zpl.AppendLine("^RS8")
        zpl.AppendLine("^RFW,H^FD" & epc & "^FS")
        zpl.AppendLine("^FO30,30^A0N,40,40^FD" & jobName & "^FS")
        zpl.AppendLine("^FO30,80^A0N,60,60^FDASSY " & assemblyNbr & "^FS")
        zpl.AppendLine("^FO30,150^A0N,30,30^FD" & colorDesc & " " & styleDesc & "^FS")
        zpl.AppendLine("^FO30,190^A0N,30,30^FD" & roomName & "^FS")
        zpl.AppendLine("^FO30,230^A0N,25,25^FD" & notes & "^FS")
        zpl.Append("^XZ")
        Return zpl.ToString()
    End Function

End Class
