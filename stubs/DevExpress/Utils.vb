' Stand-in for the DevExpress grid/tab controls (a small replacement on Windows Forms
' DataGridView/TabControl): appearance objects, option enums and the picture editor setting.
Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [Default]
        [True]
        [False]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
    End Enum

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
    End Class

    Public Class AppearanceObject
        Public Property Font As Font
        Public Property BackColor As Color
        Public Property FontSizeDelta As Integer
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        ' The font to draw with: the own font (else baseFont) grown by FontSizeDelta; Nothing
        ' when neither is set, so the grid's inherited font stays.
        Friend Function GetFont(baseFont As Font) As Font
            Dim f As Font = If(Font, baseFont)
            If f Is Nothing OrElse FontSizeDelta = 0 Then Return Font
            Return New Font(f.FontFamily, f.Size + FontSizeDelta, f.Style)
        End Function
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum UnboundColumnType
        Bound
        [Object]
    End Enum
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum PictureSizeMode
        Clip
        Zoom
    End Enum
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ' A column with this editor shows its values as pictures.
    Public Class RepositoryItemPictureEdit
        Public Property SizeMode As Global.DevExpress.XtraEditors.Controls.PictureSizeMode
    End Class
End Namespace
