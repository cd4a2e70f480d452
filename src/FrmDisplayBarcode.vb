''' <summary>
''' Shows the CORE station name as a Code 128 bar code, and as text.
''' </summary>
Public Class FrmDisplayBarcode
    Inherits Form

    Friend picBarcode As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.CenterImage}
    Friend lblName As New Label With {.Dock = DockStyle.Bottom, .Height = 50, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New(ByVal name As String)
        Text = "Barcode Entry"
        Font = New Font("Tahoma", 20.0!, FontStyle.Bold)
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(600, 260)
        lblName.Text = name
        ' No bar code before the CORE has authenticated and given the name.
        If Not String.IsNullOrEmpty(name) Then
            Dim writer As New ZXing.BarcodeWriter With {.Format = ZXing.BarcodeFormat.CODE_128,
                .Options = New ZXing.Common.EncodingOptions With {.Width = 560, .Height = 160, .Margin = 10}}
            picBarcode.Image = writer.Write(name)
        End If
        Controls.Add(picBarcode)
        Controls.Add(lblName)
    End Sub

End Class
