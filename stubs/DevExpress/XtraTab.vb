' Stand-in for the DevExpress grid/tab controls (a small replacement on Windows Forms
' DataGridView/TabControl): tab control and tab pages on TabControl / TabPage.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab
    Public Class XtraTabPage
        Inherits TabPage
    End Class

    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private mSelected As XtraTabPage
        Public ReadOnly Property AppearancePage As New PageAppearance

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                mSelected = value
                If TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ' The designer picks the page before adding the pages; here both are in place.
        ' A header font makes the tabs owner-drawn, sized to the widest caption.
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If mSelected IsNot Nothing AndAlso TabPages.Contains(mSelected) Then SelectedTab = mSelected
            Dim f As Font = AppearancePage.Header.Font
            If f Is Nothing Then Return
            Dim w As Integer = 0
            For Each p As TabPage In TabPages
                w = Math.Max(w, TextRenderer.MeasureText(p.Text, f).Width)
            Next
            DrawMode = TabDrawMode.OwnerDrawFixed
            SizeMode = TabSizeMode.Fixed
            ItemSize = New Size(w + 20, f.Height + 10)
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            TextRenderer.DrawText(e.Graphics, TabPages(e.Index).Text, If(AppearancePage.Header.Font, Font), e.Bounds, ForeColor,
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            MyBase.OnDrawItem(e)
        End Sub
    End Class
End Namespace
