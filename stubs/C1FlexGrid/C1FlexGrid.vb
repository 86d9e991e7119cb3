' Stand-in for ComponentOne's C1FlexGrid (C1.Win.C1FlexGrid), a commercial WinForms grid that is
' not to be had here. It holds only the members the controller's settings form uses and shows and
' edits its cells in a DataGridView. Row 0 is the header row (the captions of ColumnInfo); data rows
' start at 1. Boolean columns show check boxes; ComboList is kept but its choices are typed as text.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace C1.Win.C1FlexGrid

    Public Enum AllowDraggingEnum
        None
    End Enum

    Public Enum AllowResizingEnum
        None
        Both
    End Enum

    Public Enum AllowSortingEnum
        None
    End Enum

    Public Enum KeyActionEnum
        None
        MoveAcrossOut
    End Enum

    Public Enum VisualStyle
        Custom
        Office2007Silver
    End Enum

    Public Enum DisplayEnum
        TextOnly
        None
    End Enum

    Public Class RowColEventArgs
        Inherits EventArgs
        Public ReadOnly Row As Integer
        Public ReadOnly Col As Integer
        Public Cancel As Boolean

        Public Sub New(ByVal intRow As Integer, ByVal intCol As Integer)
            Row = intRow
            Col = intCol
        End Sub
    End Class

    Public Delegate Sub RowColEventHandler(ByVal sender As Object, ByVal e As RowColEventArgs)

    Public Class CellStyle
        Public Display As DisplayEnum = DisplayEnum.TextOnly
    End Class

    Public Class CellStyleCollection
        ''' <summary>
        ''' The style is neither named nor kept, so it cannot be fetched again by name as from
        ''' C1FlexGrid's Styles collection; it only serves SetCellStyle.
        ''' </summary>
        Public Function Add(ByVal strName As String) As CellStyle
            Return New CellStyle
        End Function
    End Class

    Public Class Column
        Public ComboList As String = ""
    End Class

    Public Class ColumnCollection
        Private ReadOnly lstCols As New List(Of Column)

        Default Public ReadOnly Property Item(ByVal intCol As Integer) As Column
            Get
                Do While lstCols.Count <= intCol
                    lstCols.Add(New Column)
                Loop
                Return lstCols(intCol)
            End Get
        End Property
    End Class

    Public Class Row
        Private ReadOnly oGridRow As DataGridViewRow

        Friend Sub New(ByVal oRow As DataGridViewRow)
            oGridRow = oRow
        End Sub

        Default Public Property Item(ByVal intCol As Integer) As Object
            Get
                Return oGridRow.Cells(intCol).Value
            End Get
            Set(ByVal value As Object)
                oGridRow.Cells(intCol).Value = value
            End Set
        End Property
    End Class

    Public Class RowCollection
        Private ReadOnly oGrid As DataGridView

        Friend Sub New(ByVal dgv As DataGridView)
            oGrid = dgv
        End Sub

        ''' <summary>
        ''' Counts the header row too, so 1 means no data rows.
        ''' </summary>
        Public Property Count As Integer
            Get
                ' The count always adds exactly one header row; in C1FlexGrid, Rows.Count includes
                ' as many fixed rows as Rows.Fixed sets.
                Return oGrid.RowCount + 1
            End Get
            Set(ByVal value As Integer)
                oGrid.RowCount = Math.Max(value - 1, 0)
            End Set
        End Property

        Public Property DefaultSize As Integer
            Get
                Return oGrid.RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                oGrid.RowTemplate.Height = value
            End Set
        End Property

        Public Function Add() As Row
            Return New Row(oGrid.Rows(oGrid.Rows.Add()))
        End Function
    End Class

    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Private WithEvents dgvCells As New DataGridView
        Private strColumnInfo As String = ""

        Public Event AfterEdit As RowColEventHandler
        Public Event BeforeEdit As RowColEventHandler
        Public Event RowColChange As EventHandler

        Public ReadOnly Rows As RowCollection
        Public ReadOnly Cols As New ColumnCollection
        Public ReadOnly Styles As New CellStyleCollection

        ''' <summary>
        ''' These properties are only stored, and nothing applies them to the DataGridView, whereas
        ''' C1FlexGrid changes its dragging, resizing, sorting, border, Enter key and look by them.
        ''' </summary>
        Public Property AllowDragging As AllowDraggingEnum
        Public Property AllowResizing As AllowResizingEnum
        Public Property AllowSorting As AllowSortingEnum
        Public Property BorderStyle As Util.BaseControls.BorderStyleEnum
        Public Property ExtendLastCol As Boolean
        Public Property KeyActionEnter As KeyActionEnum
        Public Property VisualStyle As VisualStyle
        Public Property StyleInfo As String

        Public Sub New()
            dgvCells.Dock = DockStyle.Fill
            dgvCells.AllowUserToAddRows = False
            dgvCells.AllowUserToDeleteRows = False
            dgvCells.RowHeadersVisible = False
            dgvCells.SelectionMode = DataGridViewSelectionMode.CellSelect
            dgvCells.MultiSelect = False
            Controls.Add(dgvCells)
            Rows = New RowCollection(dgvCells)
        End Sub

        Public Property ScrollBars As ScrollBars
            Get
                Return dgvCells.ScrollBars
            End Get
            Set(ByVal value As ScrollBars)
                dgvCells.ScrollBars = value
            End Set
        End Property

        ''' <summary>
        ''' "count,...,Columns:0{Caption:"Name";DataType:System.Boolean;Width:25;Visible:False;AllowEditing:False;}" and
        ''' so on, one column per "n{...}" block.
        ''' </summary>
        Public Property ColumnInfo As String
            Get
                Return strColumnInfo
            End Get
            Set(ByVal value As String)
                strColumnInfo = value
                dgvCells.Columns.Clear()
                Dim intCount As Integer = CInt(value.Split(","c)(0))
                For intCol As Integer = 0 To intCount - 1
                    ' Only the caption, the Boolean data type, width, visibility and editing are
                    ' read from a column's block; every other entry of ColumnInfo is ignored.
                    Dim strInfo As String = Regex.Match(value, "(?<![0-9])" & intCol & "\{([^}]*)\}").Groups(1).Value
                    Dim oCol As DataGridViewColumn
                    If strInfo.Contains("DataType:System.Boolean") Then
                        oCol = New DataGridViewCheckBoxColumn
                    Else
                        oCol = New DataGridViewTextBoxColumn
                    End If
                    oCol.SortMode = DataGridViewColumnSortMode.NotSortable
                    oCol.HeaderText = Regex.Match(strInfo, "Caption:""([^""]*)""").Groups(1).Value
                    Dim mWidth As Match = Regex.Match(strInfo, "Width:([0-9]+)")
                    If mWidth.Success Then oCol.Width = CInt(mWidth.Groups(1).Value)
                    oCol.Visible = Not strInfo.Contains("Visible:False")
                    oCol.ReadOnly = strInfo.Contains("AllowEditing:False")
                    dgvCells.Columns.Add(oCol)
                Next
            End Set
        End Property

        ''' <summary>
        ''' Row 0 reads and writes the column captions.
        ''' </summary>
        Default Public Property Item(ByVal intRow As Integer, ByVal intCol As Integer) As Object
            Get
                If intRow = 0 Then Return dgvCells.Columns(intCol).HeaderText
                Return dgvCells.Rows(intRow - 1).Cells(intCol).Value
            End Get
            Set(ByVal value As Object)
                If intRow = 0 Then
                    dgvCells.Columns(intCol).HeaderText = CStr(value)
                Else
                    dgvCells.Rows(intRow - 1).Cells(intCol).Value = value
                End If
            End Set
        End Property

        Public ReadOnly Property RowSel As Integer
            Get
                If dgvCells.CurrentCell Is Nothing Then Return -1
                Return dgvCells.CurrentCell.RowIndex + 1
            End Get
        End Property

        Public ReadOnly Property MouseRow As Integer
            Get
                Dim ptMouse As Point = dgvCells.PointToClient(Control.MousePosition)
                Dim oHit As DataGridView.HitTestInfo = dgvCells.HitTest(ptMouse.X, ptMouse.Y)
                If oHit.Type = DataGridViewHitTestType.None Then Return -1
                Return oHit.RowIndex + 1
            End Get
        End Property

        Public Overloads Sub [Select](ByVal intRow As Integer, ByVal intCol As Integer)
            [Select](intRow, intCol, True)
        End Sub

        Public Overloads Sub [Select](ByVal intRow As Integer, ByVal intCol As Integer, ByVal blnShow As Boolean)
            ' blnShow is ignored here; in C1FlexGrid it decides whether the grid scrolls the
            ' selected cell into view.
            dgvCells.CurrentCell = dgvCells.Rows(intRow - 1).Cells(intCol)
        End Sub

        Public Sub SetCellStyle(ByVal intRow As Integer, ByVal intCol As Integer, ByVal oStyle As CellStyle)
            dgvCells.Rows(intRow - 1).Cells(intCol).Tag = oStyle
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' ExtendLastCol takes effect only here in EndInit, so setting it after initialization
            ' changes nothing, unlike C1FlexGrid.
            If Not ExtendLastCol Then Exit Sub
            Dim oLast As DataGridViewColumn = Nothing
            For Each oCol As DataGridViewColumn In dgvCells.Columns
                If oCol.Visible Then oLast = oCol
            Next
            If oLast IsNot Nothing Then oLast.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End Sub

        Private Sub dgvCells_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvCells.CellBeginEdit
            Dim args As New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex)
            RaiseEvent BeforeEdit(Me, args)
            e.Cancel = args.Cancel
        End Sub

        Private Sub dgvCells_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvCells.CellEndEdit
            RaiseEvent AfterEdit(Me, New RowColEventArgs(e.RowIndex + 1, e.ColumnIndex))
        End Sub

        ' A check box is committed as soon as it is clicked, as the grid's own check boxes are.
        Private Sub dgvCells_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvCells.CellContentClick
            If e.RowIndex >= 0 AndAlso TypeOf dgvCells.Rows(e.RowIndex).Cells(e.ColumnIndex) Is DataGridViewCheckBoxCell Then dgvCells.EndEdit()
        End Sub

        Private Sub dgvCells_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvCells.CurrentCellChanged
            If dgvCells.CurrentCell IsNot Nothing Then RaiseEvent RowColChange(Me, EventArgs.Empty)
        End Sub

        ' A cell given a style with Display None shows only its background.
        Private Sub dgvCells_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles dgvCells.CellPainting
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim oStyle As CellStyle = TryCast(dgvCells.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag, CellStyle)
            If oStyle IsNot Nothing AndAlso oStyle.Display = DisplayEnum.None Then
                e.Paint(e.CellBounds, DataGridViewPaintParts.Background Or DataGridViewPaintParts.Border)
                e.Handled = True
            End If
        End Sub
    End Class

End Namespace

Namespace C1.Win.C1FlexGrid.Util.BaseControls
    Public Enum BorderStyleEnum
        None
        XpThemes
    End Enum
End Namespace
