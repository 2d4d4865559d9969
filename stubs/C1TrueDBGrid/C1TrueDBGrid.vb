' Stand-in for the commercial C1TrueDBGrid grid, which no package registry serves. It is a
' DataGridView with the members that frmConArticulos, its designer and Funciones use, so the
' bound rows really show under Mono. Not rebuilt: the grouped and totalled display (DataView
' GroupBy, GroupedColumns, Aggregate, ExpandGroupRow) is the commercial control's own
' rendering; here those are kept as settings and the rows show flat.
Namespace C1.Win.C1TrueDBGrid

    Public Enum DirectionAfterEnterEnum
        MoveNext
    End Enum

    Public Enum FlatModeEnum
        Flat
    End Enum

    Public Enum MultiSelectEnum
        None
    End Enum

    Public Enum DataViewEnum
        GroupBy
    End Enum

    Public Enum GroupIntervalEnum
        Def
    End Enum

    Public Enum AggregateEnum
        Sum
    End Enum

    Public Class RowColChangeEventArgs
        Inherits EventArgs

        Public ReadOnly LastRow As Integer
        Public ReadOnly LastCol As Integer

        Public Sub New(ByVal LastRow As Integer, ByVal LastCol As Integer)
            Me.LastRow = LastRow
            Me.LastCol = LastCol
        End Sub
    End Class

    Public Delegate Sub RowColChangeEventHandler(ByVal sender As Object, ByVal e As RowColChangeEventArgs)

    Public Class PreviewInfoSettings
        Public Property Location As Point
        Public Property Size As Size
        Public Property ZoomFactor As Double
    End Class

    Public Class PrintInfoSettings
        Public Property PageSettings As Printing.PageSettings
    End Class

    Public Class GroupInfoSettings
        Public Property Interval As GroupIntervalEnum
        Public Property ColumnVisible As Boolean
    End Class

    ''' <summary>A data column of the grid: its cell texts, display format and group settings.</summary>
    Public Class C1DataColumn
        Friend ReadOnly Columna As DataGridViewColumn
        ' Set once C1DisplayColumn.AutoSize has sized the column to its contents.
        Friend Ajustada As Boolean

        Public ReadOnly Property GroupInfo As New GroupInfoSettings
        Public Property Aggregate As AggregateEnum

        Friend Sub New(ByVal Columna As DataGridViewColumn)
            Me.Columna = Columna
        End Sub

        Public Property NumberFormat As String
            Get
                Return Columna.DefaultCellStyle.Format
            End Get
            Set(ByVal value As String)
                Columna.DefaultCellStyle.Format = value
                ' A column sized to its contents is sized again to the texts in the new format.
                If Ajustada Then
                    Columna.DataGridView.AutoResizeColumn(Columna.Index, DataGridViewAutoSizeColumnMode.AllCells)
                End If
            End Set
        End Property

        ''' <summary>The text the cell of this column shows in the given row.</summary>
        Public Function CellText(ByVal Row As Integer) As String
            Return CStr(Columna.DataGridView.Rows(Row).Cells(Columna.Index).FormattedValue)
        End Function
    End Class

    ''' <summary>How a column shows in a split.</summary>
    Public Class C1DisplayColumn
        Private ReadOnly Columna As C1DataColumn

        Friend Sub New(ByVal Columna As C1DataColumn)
            Me.Columna = Columna
        End Sub

        Public Property Visible As Boolean
            Get
                Return Columna.Columna.Visible
            End Get
            Set(ByVal value As Boolean)
                Columna.Columna.Visible = value
            End Set
        End Property

        ''' <summary>Sizes the column to its header and cell contents.</summary>
        Public Sub AutoSize()
            Columna.Columna.DataGridView.AutoResizeColumn(Columna.Columna.Index, DataGridViewAutoSizeColumnMode.AllCells)
            Columna.Ajustada = True
        End Sub
    End Class

    Public Class Split
        Private ReadOnly Grid As C1TrueDBGrid

        Friend Sub New(ByVal Grid As C1TrueDBGrid)
            Me.Grid = Grid
        End Sub

        Public ReadOnly Property DisplayColumns As List(Of C1DisplayColumn)
            Get
                Dim Lista As New List(Of C1DisplayColumn)
                For Indice As Integer = 0 To Grid.ColumnCount - 1
                    Lista.Add(New C1DisplayColumn(Grid.Columns(Indice)))
                Next
                Return Lista
            End Get
        End Property
    End Class

    Public Class C1TrueDBGrid
        Inherits DataGridView

        Private UltimaFila As Integer = -1
        Private UltimaColumna As Integer = -1

        Public Event RowColChange As RowColChangeEventHandler

        Public Property DirectionAfterEnter As DirectionAfterEnterEnum
        Public Property FlatStyle As FlatModeEnum
        Public Property GroupByCaption As String
        Public Property PropBag As String
        Public Property DataView As DataViewEnum
        Public Property GroupByAreaVisible As Boolean
        Public ReadOnly Property Images As New List(Of Image)
        Public ReadOnly Property PreviewInfo As New PreviewInfoSettings
        Public ReadOnly Property PrintInfo As New PrintInfoSettings
        Public ReadOnly Property GroupedColumns As New List(Of C1DataColumn)

        ''' <summary>False makes the grid read-only with no new-row line.</summary>
        Public Property AllowUpdate As Boolean
            Get
                Return Not [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = Not value
                AllowUserToAddRows = value
                AllowUserToDeleteRows = value
            End Set
        End Property

        Public Shadows Property MultiSelect As MultiSelectEnum
            Get
                Return MultiSelectEnum.None
            End Get
            Set(ByVal value As MultiSelectEnum)
                MyBase.MultiSelect = False
            End Set
        End Property

        ''' <summary>The current row, or -1 when there is none.</summary>
        Public ReadOnly Property Row As Integer
            Get
                If CurrentCell Is Nothing Then Return -1
                Return CurrentCell.RowIndex
            End Get
        End Property

        Public Shadows ReadOnly Property Columns(ByVal Index As Integer) As C1DataColumn
            Get
                Dim Columna As DataGridViewColumn = MyBase.Columns(Index)
                If Columna.Tag Is Nothing Then Columna.Tag = New C1DataColumn(Columna)
                Return CType(Columna.Tag, C1DataColumn)
            End Get
        End Property

        Public ReadOnly Property Splits(ByVal Index As Integer) As Split
            Get
                Return New Split(Me)
            End Get
        End Property

        Public Sub ExpandGroupRow(ByVal Row As Integer, ByVal Expand As Boolean)
        End Sub

        ''' <summary>Enter leaves the current row where it is, so KeyDown handlers read the row chosen.</summary>
        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.KeyCode = Keys.Enter Then Return True
            Return MyBase.ProcessDataGridViewKey(e)
        End Function

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            Dim Cambio As New RowColChangeEventArgs(UltimaFila, UltimaColumna)
            UltimaFila = Row
            UltimaColumna = If(CurrentCell Is Nothing, -1, CurrentCell.ColumnIndex)
            RaiseEvent RowColChange(Me, Cambio)
        End Sub
    End Class

End Namespace
