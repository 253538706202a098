' Stand-in for ComponentOne's True DBGrid (C1.Win.C1TrueDBGrid), which cannot be had here.
' WinForms' own DataGridView does the binding, showing and selecting of rows; this class adds only
' the members that FrmDocmSettings calls.
Namespace Global.C1.Win.C1TrueDBGrid

    Public Enum TabActionEnum
        ColumnNavigation
    End Enum

    Public Class RowColChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class C1TrueDBGrid
        Inherits DataGridView

        ''' <summary>Raised when the current row or column changes to a cell.</summary>
        Public Event RowColChange(sender As Object, e As RowColChangeEventArgs)

        Public Property AlternatingRows As Boolean
        Public Property FetchRowStyles As Boolean
        Public Property FilterBar As Boolean
        Public Property GroupByCaption As String
        Public ReadOnly Property Images As New List(Of Image)
        Public ReadOnly Property PreviewInfo As New PreviewInfo
        Public ReadOnly Property PrintInfo As New PrintInfo
        Public Property RecordSelectorWidth As Integer
        Public Property TabAction As TabActionEnum
        Public Property PropBag As String

        Public Sub New()
            AllowUserToAddRows = False
        End Sub

        ''' <summary>Column i of the current row.</summary>
        Public Shadows ReadOnly Property Columns(index As Integer) As C1DataColumn
            Get
                Return New C1DataColumn(Me, index)
            End Get
        End Property

        ''' <summary>The grid has one split, whose display columns are the grid's columns.</summary>
        Public ReadOnly Property Splits(index As Integer) As Split
            Get
                Return New Split(MyBase.Columns)
            End Get
        End Property

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If CurrentCell IsNot Nothing Then RaiseEvent RowColChange(Me, New RowColChangeEventArgs)
        End Sub
    End Class

    Public Class C1DataColumn
        Private ReadOnly grid As DataGridView
        Private ReadOnly index As Integer

        Public Sub New(grid As DataGridView, index As Integer)
            Me.grid = grid
            Me.index = index
        End Sub

        Public ReadOnly Property Value As Object
            Get
                If grid.CurrentRow Is Nothing Then Return Nothing
                Return grid.CurrentRow.Cells(index).Value
            End Get
        End Property
    End Class

    Public Class Split
        Public ReadOnly Property DisplayColumns As DataGridViewColumnCollection

        Public Sub New(columns As DataGridViewColumnCollection)
            DisplayColumns = columns
        End Sub
    End Class

    Public Class PreviewInfo
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfo
        Public Property PageSettings As Printing.PageSettings
    End Class

End Namespace
