' Stand-in for the DevExpress grid/tab controls (a small replacement on Windows Forms
' DataGridView/TabControl): the grid control, the base view and the grid columns.
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid
    ' A control hosting a DataGridView (its only child control) that shows the table
    ' DataMember of the DataSet in DataSource (or behind a BindingSource) through MainView.
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize}
        ' The bound list; row handles are positions in it.
        Friend List As DataView
        Private mSource As Object, mMember As String = "", mView As BaseView, mInit As Boolean

        Public Sub New()
            Controls.Add(Grid)
        End Sub

        Public ReadOnly Property ViewCollection As New List(Of BaseView)

        Public Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(value As Object)
                mSource = value
                Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mMember
            End Get
            Set(value As String)
                mMember = If(value, "")
                Bind()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return mView
            End Get
            Set(value As BaseView)
                mView = value
                If View IsNot Nothing Then View.GridControl = Me
                Bind()
            End Set
        End Property

        Friend ReadOnly Property View As GridView
            Get
                Return TryCast(mView, GridView)
            End Get
        End Property

        ' Finds the list again; a table the source lacks gives an empty grid.
        Friend Sub Bind()
            If mInit Then Return
            Dim src As Object = mSource, member As String = mMember
            Dim bs = TryCast(src, BindingSource)
            If bs IsNot Nothing Then
                If member = "" Then member = bs.DataMember
                src = bs.DataSource
            End If
            Dim ds = TryCast(src, DataSet)
            If List IsNot Nothing Then RemoveHandler List.ListChanged, AddressOf ListChanged
            ' Only a DataSet table, given directly or behind a BindingSource, is bound here; a
            ' DataTable or list set as DataSource gives an empty grid, unlike DevExpress, whose
            ' grid binds such sources directly.
            List = If(ds IsNot Nothing AndAlso ds.Tables.Contains(member), ds.Tables(member).DefaultView, Nothing)
            If List IsNot Nothing Then AddHandler List.ListChanged, AddressOf ListChanged
            Grid.DataSource = Nothing
            If View IsNot Nothing Then View.LayoutColumns()
            Grid.DataSource = List
        End Sub

        Private Sub ListChanged(sender As Object, e As ListChangedEventArgs)
            If View IsNot Nothing Then View.DataChanged(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            Bind()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public MustInherit Class BaseView
    End Class

    Public Enum ScrollVisibility
        Auto
        Always
    End Enum

    Public Class CustomColumnDataEventArgs
        Inherits EventArgs
        Public ReadOnly Property Column As Columns.GridColumn
        Public ReadOnly Property ListSourceRowIndex As Integer
        ''' <summary>
        ''' Always True in this stub; in DevExpress it is False when the event asks for an edited
        ''' value to be stored.
        ''' </summary>
        Public ReadOnly Property IsGetData As Boolean = True
        Public Property Value As Object

        Public Sub New(column As Columns.GridColumn, row As Integer)
            Me.Column = column : ListSourceRowIndex = row
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Public Property AllowSort As DefaultBoolean
    End Class

    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
        Friend View As GridView

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = View
            View.LayoutColumns()
        End Sub

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Add(c)
            Next
        End Sub

        ' Adds a visible column after the visible ones (unbound when the data lacks the field).
        Public Function AddVisible(fieldName As String) As GridColumn
            Dim c As New GridColumn With {.FieldName = fieldName, .Caption = fieldName,
                .VisibleIndex = Me.Where(Function(x) x.Visible).Count(), .Visible = True}
            Add(c)
            Return c
        End Function
    End Class

    ' A grid column. Its settings take effect when the view lays out its columns (EndInit,
    ' binding, adding columns); Visible, UnboundType and ColumnEdit lay them out at once.
    Public Class GridColumn
        Friend View As GridView
        Private mVisible As Boolean, mUnbound As UnboundColumnType, mEdit As RepositoryItemPictureEdit

        Public Property Name As String
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public Property MinWidth As Integer
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn

        Private Sub Changed()
            If View IsNot Nothing Then View.LayoutColumns()
        End Sub

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value : Changed()
            End Set
        End Property

        Public Property UnboundType As UnboundColumnType
            Get
                Return mUnbound
            End Get
            Set(value As UnboundColumnType)
                mUnbound = value : Changed()
            End Set
        End Property

        ''' <summary>
        ''' Takes only a picture editor in this stub, while DevExpress's ColumnEdit accepts any
        ''' repository item.
        ''' </summary>
        Public Property ColumnEdit As RepositoryItemPictureEdit
            Get
                Return mEdit
            End Get
            Set(value As RepositoryItemPictureEdit)
                mEdit = value : Changed()
            End Set
        End Property
    End Class
End Namespace
