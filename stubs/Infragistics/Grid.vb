' Stands in for Infragistics.Win.UltraWinGrid (Infragistics NetAdvantage for Windows Forms grid).
' Written from the EQMS callers (frmMonthlyReport, frmMyTeamReports). The grid shows its
' DataSource for real: it keeps a DisplayLayout/Bands/Columns/Rows model built from the bound
' list (DataTable, DataView, the first table of a DataSet, any IList) and shows it in an inner
' DataGridView docked Fill. Column Header.Caption, Hidden, Format and Header.VisiblePosition go
' to the shown columns; InitializeLayout is raised each time a data source is bound.
Imports System.Collections
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinGrid

    ''' <summary>
    ''' The arguments carry nothing in this stub, unlike Infragistics, whose
    ''' InitializeLayoutEventArgs exposes the Layout being set up; a handler here has to reach the
    ''' layout through the grid's DisplayLayout.
    ''' </summary>
    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
    End Class

    Public Class UltraGrid
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly mView As DataGridView
        Private ReadOnly mLayout As UltraGridLayout
        Private ReadOnly mRows As RowsCollection
        Private mDataSource As Object
        Private mList As IList
        Private mProps As PropertyDescriptorCollection
        Private mSyncing As Boolean

        ''' <summary>Raised after a data source is bound and the band's columns are built.</summary>
        Public Event InitializeLayout As EventHandler(Of InitializeLayoutEventArgs)

        Public Sub New()
            mLayout = New UltraGridLayout(Me)
            mRows = New RowsCollection(Me)
            mView = New DataGridView()
            mView.Dock = DockStyle.Fill
            mView.AutoGenerateColumns = False
            ' The shown grid is always read-only and has no add or delete row. The AllowUpdate,
            ' AllowAddNew and AllowDelete values on DisplayLayout.Override are stored but never
            ' read, unlike Infragistics, where they control editing.
            mView.ReadOnly = True
            mView.AllowUserToAddRows = False
            mView.AllowUserToDeleteRows = False
            mView.RowHeadersVisible = False
            mView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            mView.BackgroundColor = SystemColors.Window
            AddHandler mView.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler mView.Click, Sub(s, e) OnClick(e)
            Controls.Add(mView)
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
            Get
                Return mLayout
            End Get
        End Property

        Public ReadOnly Property Rows As RowsCollection
            Get
                Return mRows
            End Get
        End Property

        ''' <summary>The bound data. Setting it rebuilds the band's columns and rows and raises InitializeLayout.</summary>
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(value As Object)
                mDataSource = value
                Bind()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend ReadOnly Property List As IList
            Get
                Return mList
            End Get
        End Property

        Friend Function CellValue(rowIndex As Integer, key As String) As Object
            Return mProps.Find(key, True).GetValue(mList(rowIndex))
        End Function

        Private Sub Bind()
            ' Only band 0 is ever filled, so no child bands are built, unlike Infragistics, which
            ' adds a band for each child relation of the bound data.
            Dim band As UltraGridBand = mLayout.Bands(0)
            mList = Nothing
            mProps = Nothing
            If mDataSource IsNot Nothing Then
                mList = ListOf(mDataSource)
                mProps = PropertiesOf(mList)
            End If

            ' Columns: one per bound property; a column the designer declared with the same key keeps its settings.
            Dim cols As New List(Of UltraGridColumn)
            If mProps IsNot Nothing Then
                Dim pos As Integer = 0
                For Each pd As PropertyDescriptor In mProps
                    Dim c As UltraGridColumn = band.DesignColumn(pd.Name)
                    If c Is Nothing Then c = New UltraGridColumn(pd.Name, pos)
                    c.DataType = pd.PropertyType
                    cols.Add(c)
                    pos += 1
                Next
            End If
            band.Columns.Reset(cols)
            band.Summaries.Clear()

            mSyncing = True
            Try
                mView.DataSource = Nothing
                mView.Columns.Clear()
                For Each c As UltraGridColumn In cols
                    Dim gc As DataGridViewColumn
                    If c.DataType Is GetType(Boolean) Then
                        gc = New DataGridViewCheckBoxColumn()
                    Else
                        gc = New DataGridViewTextBoxColumn()
                    End If
                    gc.Name = c.Key
                    gc.DataPropertyName = c.Key
                    gc.SortMode = DataGridViewColumnSortMode.Automatic
                    c.ViewColumn = gc
                    mView.Columns.Add(gc)
                Next
                If mList IsNot Nothing Then mView.DataSource = mList
            Finally
                mSyncing = False
            End Try
            For Each c As UltraGridColumn In cols
                SyncColumn(c)
            Next

            If mDataSource IsNot Nothing Then
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs())
            End If
        End Sub

        ''' <summary>Carries a column's settings to the shown column.</summary>
        Friend Sub SyncColumn(c As UltraGridColumn)
            If mSyncing OrElse c.ViewColumn Is Nothing Then Return
            Dim gc As DataGridViewColumn = c.ViewColumn
            If gc.DataGridView IsNot mView Then Return
            gc.HeaderText = c.Header.Caption
            gc.Visible = Not c.Hidden
            gc.DefaultCellStyle.Format = If(c.Format, "")
            If c.Header.VisiblePositionSet Then
                Dim p As Integer = Math.Max(0, Math.Min(c.Header.VisiblePosition, mView.Columns.Count - 1))
                gc.DisplayIndex = p
            End If
        End Sub
    End Class

    ''' <summary>The grid's layout: its bands and display settings.</summary>
    Public Class UltraGridLayout
        Private ReadOnly mBands As BandsCollection
        Private ReadOnly mSerializer As BandsSerializer
        Private ReadOnly mGroupByBox As New GroupByBox()
        Private ReadOnly mOverride As New UltraGridOverride()
        Private mAppearance As Appearance

        Friend Sub New(grid As UltraGrid)
            mBands = New BandsCollection(grid)
            mSerializer = New BandsSerializer(mBands)
        End Sub

        Public Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
            Set(value As Appearance)
                mAppearance = value
            End Set
        End Property

        Public ReadOnly Property Bands As BandsCollection
            Get
                Return mBands
            End Get
        End Property

        Public ReadOnly Property BandsSerializer As BandsSerializer
            Get
                Return mSerializer
            End Get
        End Property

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

        ''' <summary>
        ''' These settings, the GroupByBox, the Override appearances and the layout Appearance are
        ''' only kept as values. Nothing in this stub reads them, so setting them changes nothing on
        ''' screen, unlike Infragistics.
        ''' </summary>
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand
    End Class

    Public Class BandsCollection
        Private ReadOnly mList As New List(Of UltraGridBand)
        Private ReadOnly mGrid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            mGrid = grid
            mList.Add(New UltraGridBand("", -1) With {.Grid = grid})
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As UltraGridBand
            Get
                Return mList(index)
            End Get
        End Property

        ''' <summary>A designer-declared band replaces the first band; its columns become design templates.</summary>
        Friend Sub SetDesignBand(band As UltraGridBand)
            band.Grid = mGrid
            For Each c As UltraGridColumn In band.Columns.All
                band.AddDesignColumn(c)
            Next
            mList(0) = band
        End Sub
    End Class

    ''' <summary>Receives the bands the designer declares.</summary>
    Public Class BandsSerializer
        Private ReadOnly mBands As BandsCollection

        Friend Sub New(bands As BandsCollection)
            mBands = bands
        End Sub

        Public Sub Add(band As UltraGridBand)
            mBands.SetDesignBand(band)
        End Sub
    End Class

    Public Class UltraGridBand
        Private ReadOnly mColumns As ColumnsCollection
        Private ReadOnly mSummaries As New SummarySettingsCollection()
        Private ReadOnly mDesign As New Dictionary(Of String, UltraGridColumn)(StringComparer.OrdinalIgnoreCase)
        Friend Grid As UltraGrid

        Public Property SummaryFooterCaption As String
        Public Property UseRowLayout As Boolean

        ''' <summary>
        ''' The stub ignores key and parentIndex, so the band keeps neither, unlike Infragistics,
        ''' where the constructor sets the band's key and parent.
        ''' </summary>
        Public Sub New(key As String, parentIndex As Integer)
            mColumns = New ColumnsCollection(Me)
        End Sub

        Public ReadOnly Property Columns As ColumnsCollection
            Get
                Return mColumns
            End Get
        End Property

        Public ReadOnly Property Summaries As SummarySettingsCollection
            Get
                Return mSummaries
            End Get
        End Property

        Friend Sub AddDesignColumn(c As UltraGridColumn)
            mDesign(c.Key) = c
        End Sub

        Friend Function DesignColumn(key As String) As UltraGridColumn
            Dim c As UltraGridColumn = Nothing
            If mDesign.TryGetValue(key, c) Then Return c
            Return Nothing
        End Function
    End Class

    Public Class ColumnsCollection
        Private ReadOnly mBand As UltraGridBand
        Private mList As New List(Of UltraGridColumn)

        Friend Sub New(band As UltraGridBand)
            mBand = band
        End Sub

        ''' <summary>A column by key (case-insensitive); an unknown key throws, as the code expects.</summary>
        Default Public ReadOnly Property Item(key As String) As UltraGridColumn
            Get
                For Each c As UltraGridColumn In mList
                    If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Throw New ArgumentException("Key not found: " & key, "key")
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridColumn
            Get
                Return mList(index)
            End Get
        End Property

        Public Sub AddRange(columns As Object())
            For Each c As UltraGridColumn In columns
                c.Band = mBand
                mList.Add(c)
            Next
        End Sub

        Friend ReadOnly Property All As List(Of UltraGridColumn)
            Get
                Return mList
            End Get
        End Property

        Friend Sub Reset(cols As List(Of UltraGridColumn))
            For Each c As UltraGridColumn In cols
                c.Band = mBand
            Next
            mList = cols
        End Sub
    End Class

    Public Class UltraGridColumn
        Private ReadOnly mHeader As ColumnHeader
        Private ReadOnly mRowLayout As New RowLayoutColumnInfo()
        Private mHidden As Boolean
        Private mFormat As String
        Friend Band As UltraGridBand
        Friend ReadOnly Key As String
        Friend DataType As Type
        Friend ViewColumn As DataGridViewColumn

        Public Property AutoCompleteMode As AutoCompleteMode
        Public Property CellAppearance As Appearance

        Public Sub New(key As String, index As Integer)
            Me.Key = key
            mHeader = New ColumnHeader(Me)
            mHeader.SetDefaultPosition(index)
        End Sub

        Public ReadOnly Property Header As ColumnHeader
            Get
                Return mHeader
            End Get
        End Property

        Public ReadOnly Property RowLayoutColumnInfo As RowLayoutColumnInfo
            Get
                Return mRowLayout
            End Get
        End Property

        Public Property Hidden As Boolean
            Get
                Return mHidden
            End Get
            Set(value As Boolean)
                mHidden = value
                Changed()
            End Set
        End Property

        Public Property Format As String
            Get
                Return mFormat
            End Get
            Set(value As String)
                mFormat = value
                Changed()
            End Set
        End Property

        Friend Sub Changed()
            If Band IsNot Nothing AndAlso Band.Grid IsNot Nothing Then Band.Grid.SyncColumn(Me)
        End Sub
    End Class

    Public Class ColumnHeader
        Private ReadOnly mColumn As UltraGridColumn
        Private mCaption As String
        Private mPosition As Integer
        Friend VisiblePositionSet As Boolean

        Friend Sub New(column As UltraGridColumn)
            mColumn = column
        End Sub

        Friend Sub SetDefaultPosition(p As Integer)
            mPosition = p
        End Sub

        ''' <summary>The header text; the column's key until set.</summary>
        Public Property Caption As String
            Get
                Return If(mCaption, mColumn.Key)
            End Get
            Set(value As String)
                mCaption = value
                mColumn.Changed()
            End Set
        End Property

        Public Property VisiblePosition As Integer
            Get
                Return mPosition
            End Get
            Set(value As Integer)
                mPosition = value
                VisiblePositionSet = True
                mColumn.Changed()
            End Set
        End Property
    End Class

    Public Class RowLayoutColumnInfo
        Public Property LabelPosition As LabelPosition
        Public Property OriginX As Integer
        Public Property OriginY As Integer
        Public Property PreferredCellSize As Size
        Public Property PreferredLabelSize As Size
        Public Property SpanX As Integer
        Public Property SpanY As Integer
    End Class

    Public Class SummarySettingsCollection
        Private ReadOnly mList As New List(Of SummarySettings)

        Default Public ReadOnly Property Item(index As Integer) As SummarySettings
            Get
                Return mList(index)
            End Get
        End Property

        ''' <summary>
        ''' The stub ignores summaryType, and Value always sums the column, unlike Infragistics,
        ''' which can also compute averages, counts, minimums and maximums.
        ''' </summary>
        Public Function Add(summaryType As SummaryType, column As UltraGridColumn) As SummarySettings
            Dim s As New SummarySettings(column)
            mList.Add(s)
            Return s
        End Function

        Public Sub Clear()
            mList.Clear()
        End Sub

        Friend ReadOnly Property All As List(Of SummarySettings)
            Get
                Return mList
            End Get
        End Property
    End Class

    ''' <summary>A summary (e.g. a column total) of a band; the exporter writes its value under the rows.</summary>
    Public Class SummarySettings
        Private mAppearance As Appearance
        Friend ReadOnly Column As UltraGridColumn

        Friend Sub New(c As UltraGridColumn)
            Column = c
        End Sub

        ''' <summary>
        ''' This Appearance is kept but never applied, and the grid never draws summaries, unlike
        ''' Infragistics, which shows them in a footer under the band's rows.
        ''' </summary>
        Public ReadOnly Property Appearance As Appearance
            Get
                If mAppearance Is Nothing Then mAppearance = New Appearance()
                Return mAppearance
            End Get
        End Property

        ''' <summary>The total of the column over the grid's rows.</summary>
        Friend Function Value(grid As UltraGrid) As Double
            Dim total As Double = 0
            For i As Integer = 0 To grid.Rows.Count - 1
                Dim v As Object = grid.Rows(i).Cells(Column.Key).Value
                If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
                Dim d As Double
                If Double.TryParse(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any,
                                   Globalization.CultureInfo.InvariantCulture, d) Then total += d
            Next
            Return total
        End Function
    End Class

    Public Class RowsCollection
        Private ReadOnly mGrid As UltraGrid

        Friend Sub New(grid As UltraGrid)
            mGrid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                If mGrid.List Is Nothing Then Return 0
                Return mGrid.List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As UltraGridRow
            Get
                Return New UltraGridRow(mGrid, index)
            End Get
        End Property
    End Class

    ''' <summary>One data row of the grid.</summary>
    Public Class UltraGridRow
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mIndex As Integer

        Friend Sub New(grid As UltraGrid, index As Integer)
            mGrid = grid
            mIndex = index
        End Sub

        Public ReadOnly Property Cells As CellsCollection
            Get
                Return New CellsCollection(mGrid, mIndex)
            End Get
        End Property
    End Class

    Public Class CellsCollection
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mRow As Integer

        Friend Sub New(grid As UltraGrid, row As Integer)
            mGrid = grid
            mRow = row
        End Sub

        Default Public ReadOnly Property Item(key As String) As UltraGridCell
            Get
                Dim col As UltraGridColumn = mGrid.DisplayLayout.Bands(0).Columns(key)
                Return New UltraGridCell(mGrid, mRow, col)
            End Get
        End Property
    End Class

    Public Class UltraGridCell
        Private ReadOnly mGrid As UltraGrid
        Private ReadOnly mRow As Integer
        Private ReadOnly mColumn As UltraGridColumn

        Friend Sub New(grid As UltraGrid, row As Integer, column As UltraGridColumn)
            mGrid = grid
            mRow = row
            mColumn = column
        End Sub

        Public ReadOnly Property Value As Object
            Get
                Return mGrid.CellValue(mRow, mColumn.Key)
            End Get
        End Property
    End Class

    Public Class GroupByBox
        Public Property Appearance As Appearance
        Public Property BandLabelAppearance As Appearance
        Public Property BorderStyle As UIElementBorderStyle
        Public Property PromptAppearance As Appearance
    End Class

    Public Class UltraGridOverride
        Public Property ActiveCellAppearance As Appearance
        Public Property ActiveRowAppearance As Appearance
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowDelete As DefaultableBoolean
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property AllowUpdate As DefaultableBoolean
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CardAreaAppearance As Appearance
        Public Property CellAppearance As Appearance
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property FilterUIType As FilterUIType
        Public Property GroupByRowAppearance As Appearance
        Public Property HeaderAppearance As Appearance
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowAppearance As Appearance
        Public Property RowSelectorAppearance As Appearance
        Public Property RowSelectors As DefaultableBoolean
        Public Property TemplateAddRowAppearance As Appearance
    End Class

    ''' <summary>A modeless window listing a band's columns with check boxes that show or hide them.</summary>
    Public Class ColumnChooserDialog
        Inherits Form

        Private ReadOnly mChooser As New UltraGridColumnChooser()

        Public Sub New()
            Text = "Column Chooser"
            Size = New Size(220, 320)
            FormBorderStyle = FormBorderStyle.SizableToolWindow
            StartPosition = FormStartPosition.CenterParent
            mChooser.Dock = DockStyle.Fill
            Controls.Add(mChooser)
        End Sub

        Public ReadOnly Property ColumnChooserControl As UltraGridColumnChooser
            Get
                Return mChooser
            End Get
        End Property
    End Class

    Public Class UltraGridColumnChooser
        Inherits Control

        Private ReadOnly mList As New CheckedListBox()
        Private mBand As UltraGridBand
        Private mFilling As Boolean

        Public Property SourceGrid As UltraGrid
        Public Property Style As ColumnChooserStyle
        Public Property MultipleBandSupport As MultipleBandSupport

        Public Sub New()
            mList.Dock = DockStyle.Fill
            mList.CheckOnClick = True
            AddHandler mList.ItemCheck, AddressOf ListItemCheck
            Controls.Add(mList)
        End Sub

        Public Property CurrentBand As UltraGridBand
            Get
                Return mBand
            End Get
            Set(value As UltraGridBand)
                mBand = value
                Fill()
            End Set
        End Property

        Private Sub Fill()
            mFilling = True
            Try
                mList.Items.Clear()
                If mBand Is Nothing Then Return
                For Each c As UltraGridColumn In mBand.Columns.All
                    mList.Items.Add(New ChooserItem(c), Not c.Hidden)
                Next
            Finally
                mFilling = False
            End Try
        End Sub

        Private Sub ListItemCheck(sender As Object, e As ItemCheckEventArgs)
            If mFilling Then Return
            Dim item As ChooserItem = TryCast(mList.Items(e.Index), ChooserItem)
            If item IsNot Nothing Then item.Column.Hidden = (e.NewValue <> CheckState.Checked)
        End Sub

        Private Class ChooserItem
            Public ReadOnly Column As UltraGridColumn

            Public Sub New(c As UltraGridColumn)
                Column = c
            End Sub

            Public Overrides Function ToString() As String
                Return Column.Header.Caption
            End Function
        End Class
    End Class

    Public Enum AllowAddNew
        [No] = 1
    End Enum

    Public Enum AllowRowSummaries
        [False] = 1
        [True] = 2
        [BasedOnDataType] = 3
    End Enum

    Public Enum CellClickAction
        [EditAndSelectText] = 1
    End Enum

    Public Enum ColumnChooserStyle
        [AllColumnsWithCheckBoxes] = 1
    End Enum

    Public Enum FilterUIType
        [FilterRow] = 1
    End Enum

    Public Enum HeaderClickAction
        [SortMulti] = 1
    End Enum

    Public Enum LabelPosition
        [LabelOnly] = 1
    End Enum

    Public Enum MultipleBandSupport
        [DisplayColumnsFromAllBands] = 1
    End Enum

    Public Enum ScrollBounds
        [ScrollToFill] = 1
    End Enum

    Public Enum ScrollStyle
        [Immediate] = 1
    End Enum

    Public Enum SummaryType
        [Sum] = 0
    End Enum

    Public Enum ViewStyleBand
        [Horizontal] = 1
        [OutlookGroupBy] = 2
    End Enum

End Namespace
