Imports RenleTro.DorreLio.Core

''' <summary>
''' Tag Totals: the CORE's assets of a job, counted in total and per status.
''' </summary>
Public Class FrmReport
    Inherits Form

    Private ReadOnly _core As CoreClientControl
    Friend WithEvents txtJobNbr As New TextBox With {.Location = New Point(120, 15), .Width = 220}
    Friend WithEvents btnCount As New Button With {.Text = "Count", .Location = New Point(350, 12), .Size = New Size(100, 34)}
    Friend lblTotals As New Label With {.Location = New Point(15, 60), .Size = New Size(440, 260)}

    Public Sub New(ByVal core As CoreClientControl)
        _core = core
        Text = "Tag Totals"
        Font = New Font("Tahoma", 14.0!)
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(470, 330)
        Controls.AddRange(New Control() {New Label With {.Text = "Order#", .Location = New Point(15, 18), .AutoSize = True}, txtJobNbr, btnCount, lblTotals})
        AcceptButton = btnCount
        ' Checked only here and in btnCount_Click; a later connection leaves this text until Count
        ' is clicked.
        If _core Is Nothing OrElse Not _core.IsConnected Then lblTotals.Text = "The CORE service is not connected."
    End Sub

    Private Sub btnCount_Click(sender As Object, e As EventArgs) Handles btnCount.Click
        If _core Is Nothing OrElse Not _core.IsConnected Then
            lblTotals.Text = "The CORE service is not connected."
            Return
        End If
        Dim assets As New AssetMstrListResponse()
        ' The order number is trimmed, and the call's Boolean result is not read; the report uses
        ' whatever assets holds afterwards.
        _core.AssetMaster_GetByJobNbr(txtJobNbr.Text.Trim, assets)
        ' A null AssetList is counted as empty, so the report is then just "Total tags: 0".
        Dim list As List(Of AssetMaster) = If(assets.AssetList, New List(Of AssetMaster))
        Dim lines As New List(Of String) From {String.Format("Total tags: {0}", list.Count)}
        ' One line per status with its count, statuses in ascending order: statuses Built,
        ' Shipped, Built give "Total tags: 3", "Built: 2", "Shipped: 1"; a null status sorts first
        ' and prints as ": n".
        For Each grp In list.GroupBy(Function(a) a.Status).OrderBy(Function(g) g.Key)
            lines.Add(String.Format("{0}: {1}", grp.Key, grp.Count()))
        Next
        lblTotals.Text = String.Join(vbCrLf, lines)
    End Sub

End Class
