Partial Public Class dsComponentMstr
    Partial Class ComponentsMstrDataTable

        'Takes the name and settings of a table read from XML (ReadXmlSerializable).
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            Me.CaseSensitive = table.CaseSensitive
            Me.Locale = table.Locale
            Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
    End Class
End Class
