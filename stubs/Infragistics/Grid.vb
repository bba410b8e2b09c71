' Stand-in for the Infragistics WinForms library (not served by any registry here): the UltraWinGrid grid the
' program's report screens use. A DataGridView showing its DataSource, with the layout members the files set
' (band 0 columns hidden by name, an unknown name throws). Called members only; written from the callers.
Imports System.ComponentModel

Namespace Infragistics.Win.UltraWinGrid

    Public Enum AllowAddNew
        [Default] = 0
        No
        Yes
    End Enum

    Public Enum AllowRowSummaries
        [Default] = 0
        [False]
        [True]
    End Enum

    Public Enum CellClickAction
        [Default] = 0
        Edit
        EditAndSelectText
        RowSelect
        CellSelect
    End Enum

    Public Enum FilterUIType
        [Default] = 0
        HeaderIcons
        FilterRow
    End Enum

    Public Enum HeaderClickAction
        [Default] = 0
        [Select]
        SortSingle
        SortMulti
    End Enum

    Public Enum ScrollStyle
        [Default] = 0
        Deferred
        Immediate
    End Enum

    Public Enum ViewStyleBand
        [Default] = 0
        [Single]
        Horizontal
        Vertical
        OutlookGroupBy
    End Enum

    ''' <summary>Grid showing a DataTable; the layout hides columns by name.</summary>
    Public Class UltraGrid
        Inherits DataGridView

        Private ReadOnly mLayout As UltraGridLayout

        ''' <summary>
        ''' A new grid starts read-only with no add or delete rows, while the library's grid lets
        ''' cells be edited by default; here editing needs AllowUpdate set to True.
        ''' </summary>
        Public Sub New()
            mLayout = New UltraGridLayout(Me)
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            Me.ReadOnly = True
            BackgroundColor = SystemColors.Window
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return mLayout
            End Get
        End Property

        Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
            ' A new source is a new band: flags set for the old one no longer apply.
            mLayout.ResetBands()
            MyBase.OnDataSourceChanged(e)
        End Sub

        Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
            MyBase.OnColumnAdded(e)
            ' Columns made when the grid binds take the hidden flags already set for their names.
            mLayout.Bands(0).ApplyTo(e.Column)
        End Sub

        ''' <summary>The table behind DataSource (DataTable or DataView), or Nothing.</summary>
        Friend Function SourceTable() As DataTable
            If TypeOf DataSource Is DataTable Then Return DirectCast(DataSource, DataTable)
            If TypeOf DataSource Is DataView Then Return DirectCast(DataSource, DataView).Table
            Return Nothing
        End Function
    End Class

    ''' <summary>Layout of a grid: appearance settings, the override defaults and the bands.</summary>
    Public Class UltraGridLayout
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mOverride As UltraGridOverride
        Private ReadOnly mGroupByBox As New GroupByBox()
        Private mBands As BandsCollection

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
            mOverride = New UltraGridOverride(grid)
            mBands = New BandsCollection(grid)
        End Sub

        ''' <summary>
        ''' The appearance, caption, scroll-region, scroll-style and view-style settings are only
        ''' stored and change nothing on screen here, whereas in the library they restyle or
        ''' restructure the grid.
        ''' </summary>
        Public Property Appearance As Infragistics.Win.Appearance
        Public Property CaptionAppearance As Infragistics.Win.Appearance
        Public Property CaptionVisible As Infragistics.Win.DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand

        Public Property BorderStyle As Infragistics.Win.UIElementBorderStyle
            Get
                Return mBorderStyle
            End Get
            Set(ByVal value As Infragistics.Win.UIElementBorderStyle)
                mBorderStyle = value
                mGrid.BorderStyle = If(value = Infragistics.Win.UIElementBorderStyle.None, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
        Private mBorderStyle As Infragistics.Win.UIElementBorderStyle

        Public ReadOnly Property GroupByBox As GroupByBox
            Get
                Return mGroupByBox
            End Get
        End Property

        Public ReadOnly Property Override As UltraGridOverride
            Get
                Return mOverride
            End Get
        End Property

        Public ReadOnly Property Bands As BandsCollection
            Get
                Return mBands
            End Get
        End Property

        Friend Sub ResetBands()
            mBands = New BandsCollection(mGrid)
        End Sub
    End Class

    ''' <summary>Defaults for the grid's rows, cells and headers.</summary>
    Public Class UltraGridOverride
        Private ReadOnly mGrid As UltraGrid
        Private mAllowAddNew As AllowAddNew
        Private mAllowDelete As Infragistics.Win.DefaultableBoolean
        Private mAllowUpdate As Infragistics.Win.DefaultableBoolean
        Private mRowSelectors As Infragistics.Win.DefaultableBoolean
        Private mCellClickAction As CellClickAction

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
        End Sub

        ''' <summary>
        ''' The appearance, filter, summary, padding and border settings below are only stored, so
        ''' no filter row, summaries, per-state colours or borders appear, unlike in the library.
        ''' </summary>
        Public Property ActiveCellAppearance As Infragistics.Win.Appearance
        Public Property ActiveRowAppearance As Infragistics.Win.Appearance
        Public Property CardAreaAppearance As Infragistics.Win.Appearance
        Public Property CellAppearance As Infragistics.Win.Appearance
        Public Property GroupByRowAppearance As Infragistics.Win.Appearance
        Public Property RowAppearance As Infragistics.Win.Appearance
        Public Property RowSelectorAppearance As Infragistics.Win.Appearance
        Public Property TemplateAddRowAppearance As Infragistics.Win.Appearance
        Public Property AllowRowFiltering As Infragistics.Win.DefaultableBoolean
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property BorderStyleCell As Infragistics.Win.UIElementBorderStyle
        Public Property BorderStyleRow As Infragistics.Win.UIElementBorderStyle
        Public Property CellPadding As Integer
        Public Property FilterUIType As FilterUIType
        Public Property HeaderStyle As Infragistics.Win.HeaderStyle

        Public Property HeaderAppearance As Infragistics.Win.Appearance
            Get
                Return mHeaderAppearance
            End Get
            Set(ByVal value As Infragistics.Win.Appearance)
                mHeaderAppearance = value
                ' Only a bold header font is honoured here, and only when the appearance is
                ' assigned: colours and other font data are ignored, and later changes to the same
                ' appearance object do nothing, unlike in the library.
                If value IsNot Nothing AndAlso value.FontData.Bold = Infragistics.Win.DefaultableBoolean.True Then
                    mGrid.ColumnHeadersDefaultCellStyle.Font = New Font(mGrid.Font, FontStyle.Bold)
                End If
            End Set
        End Property
        Private mHeaderAppearance As Infragistics.Win.Appearance

        Public Property AllowAddNew As AllowAddNew
            Get
                Return mAllowAddNew
            End Get
            Set(ByVal value As AllowAddNew)
                mAllowAddNew = value
                mGrid.AllowUserToAddRows = (value = AllowAddNew.Yes)
            End Set
        End Property

        Public Property AllowDelete As Infragistics.Win.DefaultableBoolean
            Get
                Return mAllowDelete
            End Get
            Set(ByVal value As Infragistics.Win.DefaultableBoolean)
                mAllowDelete = value
                mGrid.AllowUserToDeleteRows = (value = Infragistics.Win.DefaultableBoolean.True)
            End Set
        End Property

        Public Property AllowUpdate As Infragistics.Win.DefaultableBoolean
            Get
                Return mAllowUpdate
            End Get
            Set(ByVal value As Infragistics.Win.DefaultableBoolean)
                mAllowUpdate = value
                ' Default as well as False makes the grid read-only here, whereas in the library
                ' Default resolves to an editable grid.
                mGrid.ReadOnly = (value <> Infragistics.Win.DefaultableBoolean.True)
            End Set
        End Property

        Public Property RowSelectors As Infragistics.Win.DefaultableBoolean
            Get
                Return mRowSelectors
            End Get
            Set(ByVal value As Infragistics.Win.DefaultableBoolean)
                mRowSelectors = value
                mGrid.RowHeadersVisible = (value <> Infragistics.Win.DefaultableBoolean.False)
            End Set
        End Property

        Public Property CellClickAction As CellClickAction
            Get
                Return mCellClickAction
            End Get
            Set(ByVal value As CellClickAction)
                mCellClickAction = value
                mGrid.SelectionMode = If(value = CellClickAction.RowSelect, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            End Set
        End Property

        Public Property HeaderClickAction As HeaderClickAction
            Get
                Return mHeaderClickAction
            End Get
            Set(ByVal value As HeaderClickAction)
                mHeaderClickAction = value
                Dim mode As DataGridViewColumnSortMode = If(value = HeaderClickAction.SortSingle OrElse value = HeaderClickAction.SortMulti, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                For Each c As DataGridViewColumn In mGrid.Columns
                    c.SortMode = mode
                Next
            End Set
        End Property
        Private mHeaderClickAction As HeaderClickAction
    End Class

    ''' <summary>The box above the grid for grouping by a column.</summary>
    Public Class GroupByBox
        Public Property Appearance As Infragistics.Win.Appearance
        Public Property BandLabelAppearance As Infragistics.Win.Appearance
        Public Property PromptAppearance As Infragistics.Win.Appearance
        Public Property BorderStyle As Infragistics.Win.UIElementBorderStyle
        ''' <summary>
        ''' These are only stored, and the stub draws no group-by box at all, so hiding or styling
        ''' it changes nothing, unlike the library's group-by area above the grid.
        ''' </summary>
        Public Property Hidden As Boolean
    End Class

    Public Class BandsCollection
        Private ReadOnly mBand As UltraGridBand

        Friend Sub New(ByVal grid As UltraGrid)
            mBand = New UltraGridBand(grid)
        End Sub

        ''' <summary>The grid shows a flat table, so it has the one band 0.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraGridBand
            Get
                If index <> 0 Then Throw New ArgumentOutOfRangeException("index")
                Return mBand
            End Get
        End Property
    End Class

    Public Class UltraGridBand
        Private ReadOnly mColumns As ColumnsCollection

        Friend Sub New(ByVal grid As UltraGrid)
            mColumns = New ColumnsCollection(grid)
        End Sub

        Public ReadOnly Property Columns As ColumnsCollection
            Get
                Return mColumns
            End Get
        End Property

        Friend Sub ApplyTo(ByVal column As DataGridViewColumn)
            mColumns.ApplyTo(column)
        End Sub
    End Class

    ''' <summary>The band's columns by name, as the DataSource holds them.</summary>
    Public Class ColumnsCollection
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mColumns As New Dictionary(Of String, UltraGridColumn)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal grid As UltraGrid)
            mGrid = grid
        End Sub

        Default Public ReadOnly Property Item(ByVal key As String) As UltraGridColumn
            Get
                Dim col As UltraGridColumn = Nothing
                If mColumns.TryGetValue(key, col) Then Return col
                If Not HasColumn(key) Then Throw New ArgumentException("Key not found: '" & key & "'", "key")
                col = New UltraGridColumn(mGrid, key)
                mColumns.Add(key, col)
                Return col
            End Get
        End Property

        Private Function HasColumn(ByVal key As String) As Boolean
            Dim table As DataTable = mGrid.SourceTable()
            If table IsNot Nothing Then Return table.Columns.Contains(key)
            Return mGrid.Columns.Contains(key)
        End Function

        Friend Function IsHidden(ByVal key As String) As Boolean
            Dim col As UltraGridColumn = Nothing
            Return mColumns.TryGetValue(key, col) AndAlso col.Hidden
        End Function

        Friend Sub ApplyTo(ByVal column As DataGridViewColumn)
            Dim col As UltraGridColumn = Nothing
            If mColumns.TryGetValue(column.DataPropertyName, col) OrElse mColumns.TryGetValue(column.Name, col) Then
                column.Visible = Not col.Hidden
            End If
        End Sub
    End Class

    Public Class UltraGridColumn
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mKey As String
        Private mHidden As Boolean

        Friend Sub New(ByVal grid As UltraGrid, ByVal key As String)
            mGrid = grid
            mKey = key
        End Sub

        Public ReadOnly Property Key As String
            Get
                Return mKey
            End Get
        End Property

        Public Property Hidden As Boolean
            Get
                Return mHidden
            End Get
            Set(ByVal value As Boolean)
                mHidden = value
                For Each c As DataGridViewColumn In mGrid.Columns
                    If String.Equals(c.DataPropertyName, mKey, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.Name, mKey, StringComparison.OrdinalIgnoreCase) Then c.Visible = Not value
                Next
            End Set
        End Property
    End Class

End Namespace
