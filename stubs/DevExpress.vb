' Stand-in for the DevExpress grid and editors (XtraGrid, XtraEditors, Utils, LookAndFeel) that the
' picking form names, built on plain WinForms controls: a GridControl hosts a DataGridView and its
' GridView keeps the columns, the focused row and the row colours. Only the types and members the
' form uses are here.

Namespace Global.DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Class AppearanceOptions
        Public UseBackColor As Boolean
        Public UseForeColor As Boolean
        Public UseFont As Boolean
        Public UseTextOptions As Boolean
        Public UseImage As Boolean
    End Class

    Public Class TextOptions
        Private ReadOnly m_owner As AppearanceObject
        Private m_hAlignment As HorzAlignment
        Public WordWrap As WordWrap

        Friend Sub New(ByVal owner As AppearanceObject)
            m_owner = owner
        End Sub

        Public Property HAlignment As HorzAlignment
            Get
                Return m_hAlignment
            End Get
            Set(ByVal value As HorzAlignment)
                m_hAlignment = value
                m_owner.OnChanged()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Colours, font and text options of an element. A colour left Empty and a font never set
    ''' mean "not set": the control keeps its own.
    ''' </summary>
    Public Class AppearanceObject
        Private m_backColor As Color = Color.Empty
        Private m_foreColor As Color = Color.Empty
        Private m_font As Font
        Public GradientMode As Drawing2D.LinearGradientMode
        Public ReadOnly Options As New AppearanceOptions
        Public ReadOnly TextOptions As TextOptions

        Friend Event Changed As EventHandler

        Public Sub New()
            TextOptions = New TextOptions(Me)
        End Sub

        Public Property BackColor As Color
            Get
                Return m_backColor
            End Get
            Set(ByVal value As Color)
                m_backColor = value
                OnChanged()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return m_foreColor
            End Get
            Set(ByVal value As Color)
                m_foreColor = value
                OnChanged()
            End Set
        End Property

        Public Property Font As Font
            Get
                If m_font Is Nothing Then Return Control.DefaultFont
                Return m_font
            End Get
            Set(ByVal value As Font)
                m_font = value
                OnChanged()
            End Set
        End Property

        Friend ReadOnly Property FontSet As Boolean
            Get
                Return m_font IsNot Nothing
            End Get
        End Property

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
    End Enum

    Public Class UserLookAndFeel
        Public Style As LookAndFeelStyle
        Public UseDefaultLookAndFeel As Boolean = True
    End Class

End Namespace

Namespace Global.DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Enum ButtonPredefines
        Combo
        Delete
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Class EditorButton
        Public Kind As ButtonPredefines

        Public Sub New()
            Kind = ButtonPredefines.Combo
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

End Namespace

Namespace Global.DevExpress.XtraEditors.Repository

    ''' <summary>
    ''' Settings of an editor (its Properties). Every change that shows on the control raises
    ''' Changed, which the editor applies.
    ''' </summary>
    Public Class RepositoryItem
        Implements System.ComponentModel.ISupportInitialize

        Private m_autoHeight As Boolean = True
        Public ReadOnly Appearance As New DevExpress.Utils.AppearanceObject

        Friend Event Changed As EventHandler

        Public Sub New()
            AddHandler Appearance.Changed, Sub(s, e) OnChanged()
        End Sub

        Public Property AutoHeight As Boolean
            Get
                Return m_autoHeight
            End Get
            Set(ByVal value As Boolean)
                m_autoHeight = value
                OnChanged()
            End Set
        End Property

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem

        Private m_maxLength As Integer
        Private m_textEditStyle As DevExpress.XtraEditors.Controls.TextEditStyles
        Public ReadOnly AppearanceDisabled As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Buttons As New List(Of DevExpress.XtraEditors.Controls.EditorButton)

        Public Property MaxLength As Integer
            Get
                Return m_maxLength
            End Get
            Set(ByVal value As Integer)
                m_maxLength = value
                OnChanged()
            End Set
        End Property

        Public Property TextEditStyle As DevExpress.XtraEditors.Controls.TextEditStyles
            Get
                Return m_textEditStyle
            End Get
            Set(ByVal value As DevExpress.XtraEditors.Controls.TextEditStyles)
                m_textEditStyle = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Private m_dropDownRows As Integer = 7
        Public ReadOnly AppearanceDropDown As New DevExpress.Utils.AppearanceObject
        Public AutoComplete As Boolean = True

        Public Property DropDownRows As Integer
            Get
                Return m_dropDownRows
            End Get
            Set(ByVal value As Integer)
                m_dropDownRows = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private m_caption As String = ""

        Public Property Caption As String
            Get
                Return m_caption
            End Get
            Set(ByVal value As String)
                m_caption = value
                OnChanged()
            End Set
        End Property
    End Class

End Namespace

Namespace Global.DevExpress.XtraGrid

    Public Enum ColumnFilterMode
        [Default]
        Display
        DisplayText
    End Enum

    Public Enum FormatConditionEnum
        None
        Equal
    End Enum

    ''' <summary>
    ''' Colours the rows (ApplyToRow) or the cells of Column whose value in Column equals Value1.
    ''' </summary>
    Public Class StyleFormatCondition
        Public Condition As FormatConditionEnum
        Public Column As Columns.GridColumn
        Public Tag As Object
        Public Value1 As Object
        Public ApplyToRow As Boolean
        Public ReadOnly Appearance As New DevExpress.Utils.AppearanceObject

        Public Sub New(ByVal condition As FormatConditionEnum, ByVal column As Columns.GridColumn, ByVal tag As Object, ByVal val1 As Object)
            Me.Condition = condition
            Me.Column = column
            Me.Tag = tag
            Me.Value1 = val1
        End Sub

        Friend Function Matches(ByVal row As DataRow) As Boolean
            ' Only Equal can ever match in this stub. DevExpress's FormatConditionEnum also offers
            ' comparisons such as NotEqual, Greater, Less and Between.
            If Condition <> FormatConditionEnum.Equal OrElse Column Is Nothing Then Return False
            If Not row.Table.Columns.Contains(Column.FieldName) Then Return False
            Return Convert.ToString(row(Column.FieldName)) = Convert.ToString(Value1)
        End Function
    End Class

    Public Class StyleFormatConditionCollection
        Inherits System.Collections.ObjectModel.Collection(Of StyleFormatCondition)

        Private ReadOnly m_view As Views.Grid.GridView

        Friend Sub New(ByVal view As Views.Grid.GridView)
            m_view = view
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As StyleFormatCondition)
            MyBase.InsertItem(index, item)
            m_view.Repaint()
        End Sub
    End Class

    Public Class GridControlNavigator
        Public Name As String = ""
    End Class

    ''' <summary>
    ''' The grid control: a panel holding a DataGridView that shows the rows of DataSource through
    ''' the columns of MainView. A DataTable or DataView is wrapped in a BindingSource of its own, a
    ''' BindingSource is used as it is, so its Position is the focused row.
    ''' </summary>
    Public Class GridControl
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Friend ReadOnly Grid As New DataGridView
        Private m_view As Views.Base.BaseView
        Private m_dataSource As Object
        Private m_list As BindingSource
        Private m_ownList As Boolean
        Friend Syncing As Boolean
        Public ReadOnly ViewCollection As New List(Of Views.Base.BaseView)
        Public ReadOnly EmbeddedNavigator As New GridControlNavigator

        Public Sub New()
            With Grid
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .ReadOnly = True
                .MultiSelect = False
                .RowHeadersVisible = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .BackgroundColor = SystemColors.Window
            End With
            Controls.Add(Grid)
            AddHandler Grid.Enter, Sub(s, e) If m_view IsNot Nothing Then m_view.OnGridEnter()
            AddHandler Grid.Leave, Sub(s, e) If m_view IsNot Nothing Then m_view.OnGridLeave()
            AddHandler Grid.CellFormatting, Sub(s, e) If m_view IsNot Nothing Then m_view.FormatCell(e)
            AddHandler Grid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler Grid.DataBindingComplete, Sub(s, e) ShowPosition()
        End Sub

        Public Property MainView As Views.Base.BaseView
            Get
                Return m_view
            End Get
            Set(ByVal value As Views.Base.BaseView)
                If value Is m_view Then Return
                m_view = value
                If value IsNot Nothing Then value.GridControl = Me
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return m_dataSource
            End Get
            Set(ByVal value As Object)
                If value Is m_dataSource Then Return
                m_dataSource = value
                If m_list IsNot Nothing Then
                    RemoveHandler m_list.PositionChanged, AddressOf List_PositionChanged
                    RemoveHandler m_list.ListChanged, AddressOf List_ListChanged
                    If m_ownList Then m_list.Dispose()
                End If
                m_ownList = value IsNot Nothing AndAlso Not TypeOf value Is BindingSource
                If value Is Nothing Then
                    m_list = Nothing
                ElseIf m_ownList Then
                    m_list = New BindingSource(value, "")
                Else
                    m_list = DirectCast(value, BindingSource)
                End If
                If m_list IsNot Nothing Then
                    AddHandler m_list.PositionChanged, AddressOf List_PositionChanged
                    AddHandler m_list.ListChanged, AddressOf List_ListChanged
                End If
                Syncing = True
                Try
                    Grid.DataSource = m_list
                Finally
                    Syncing = False
                End Try
                ShowPosition()
                If m_view IsNot Nothing Then m_view.OnDataChanged()
            End Set
        End Property

        ''' <summary>The rows shown, in the order shown (Nothing when no data source is set).</summary>
        Friend ReadOnly Property List As BindingSource
            Get
                Return m_list
            End Get
        End Property

        ''' <summary>Puts the DataGridView's current row on the list's Position.</summary>
        Friend Sub ShowPosition()
            If Syncing OrElse m_list Is Nothing Then Return
            Dim nRow As Integer = m_list.Position
            If nRow < 0 OrElse nRow >= Grid.Rows.Count OrElse Grid.Columns.Count = 0 Then Return
            If Grid.CurrentCell IsNot Nothing AndAlso Grid.CurrentCell.RowIndex = nRow Then Return
            Dim nCol As Integer = 0
            If Grid.CurrentCell IsNot Nothing Then nCol = Grid.CurrentCell.ColumnIndex
            Syncing = True
            Try
                Grid.CurrentCell = Grid(nCol, nRow)
            Finally
                Syncing = False
            End Try
        End Sub

        Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Syncing OrElse m_list Is Nothing OrElse Grid.CurrentCell Is Nothing Then Return
            Dim nRow As Integer = Grid.CurrentCell.RowIndex
            If nRow >= 0 AndAlso nRow < m_list.Count AndAlso nRow <> m_list.Position Then m_list.Position = nRow
        End Sub

        Private Sub List_PositionChanged(ByVal sender As Object, ByVal e As EventArgs)
            ShowPosition()
            If m_view IsNot Nothing Then m_view.OnDataChanged()
        End Sub

        Private Sub List_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs)
            If m_view IsNot Nothing Then m_view.OnDataChanged()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Namespace Columns

        Public Class OptionsColumn
            ''' <summary>
            ''' AllowEdit, AllowSort and ReadOnly are never read in this stub, so a column is
            ''' editable whenever the view is and is never sortable. In DevExpress, AllowEdit False
            ''' or ReadOnly True stops editing that column, and AllowSort False stops sorting it.
            ''' </summary>
            Public AllowEdit As Boolean = True
            Public AllowSort As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
            Public [ReadOnly] As Boolean
        End Class

        Public Class OptionsColumnFilter
            Public AllowFilter As Boolean = True
        End Class

        ''' <summary>
        ''' A column of a view. A new column is hidden; Visible = True shows it and VisibleIndex
        ''' places it among the shown ones (-1 hides it). A hidden column keeps its place, so it
        ''' comes back where it was.
        ''' </summary>
        Public Class GridColumn
            Friend View As Views.Grid.GridView
            Friend Order As Integer = Integer.MaxValue
            Friend FormatString As String = ""
            Private m_caption As String = ""
            Private m_fieldName As String = ""
            Private m_visible As Boolean
            Private m_width As Integer = 75
            Public Name As String = ""
            Public FilterMode As ColumnFilterMode
            ''' <summary>
            ''' AppearanceCell is never read in this stub, so its colours and font do not reach the
            ''' cells. DevExpress paints a column's cells with it.
            ''' </summary>
            Public ReadOnly AppearanceCell As New DevExpress.Utils.AppearanceObject
            Public ReadOnly OptionsColumn As New OptionsColumn
            Public ReadOnly OptionsFilter As New OptionsColumnFilter

            Public Property Caption As String
                Get
                    Return m_caption
                End Get
                Set(ByVal value As String)
                    m_caption = value
                    Changed()
                End Set
            End Property

            Public Property FieldName As String
                Get
                    Return m_fieldName
                End Get
                Set(ByVal value As String)
                    m_fieldName = value
                    Changed()
                End Set
            End Property

            Public Property Visible As Boolean
                Get
                    Return m_visible
                End Get
                Set(ByVal value As Boolean)
                    m_visible = value
                    Changed()
                End Set
            End Property

            Public Property VisibleIndex As Integer
                Get
                    If Not m_visible Then Return -1
                    If View Is Nothing Then Return Order
                    Return View.VisibleColumns.IndexOf(Me)
                End Get
                Set(ByVal value As Integer)
                    If value >= 0 Then Order = value
                    m_visible = value >= 0
                    Changed()
                End Set
            End Property

            Public Property Width As Integer
                Get
                    Return m_width
                End Get
                Set(ByVal value As Integer)
                    m_width = value
                    Changed()
                End Set
            End Property

            Friend Sub SetWidth(ByVal value As Integer)
                m_width = value
            End Sub

            Protected Sub Changed()
                If View IsNot Nothing Then View.LayoutColumns()
            End Sub
        End Class

        Public Class GridColumnCollection
            Inherits System.Collections.ObjectModel.Collection(Of GridColumn)

            Private ReadOnly m_view As Views.Grid.GridView

            Friend Sub New(ByVal view As Views.Grid.GridView)
                m_view = view
            End Sub

            Public Sub AddRange(ByVal columns() As GridColumn)
                For Each c As GridColumn In columns
                    Add(c)
                Next
            End Sub

            Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumn)
                MyBase.InsertItem(index, item)
                item.View = m_view
                m_view.LayoutColumns()
            End Sub
        End Class

    End Namespace

    Namespace Views.Base

        Public Enum ShowFilterPanelMode
            [Default]
            Never
        End Enum

        Public Enum ScrollVisibility
            Auto
            Never
        End Enum

        Public Class FocusedRowChangedEventArgs
            Inherits EventArgs

            Public ReadOnly PrevFocusedRowHandle As Integer
            Public ReadOnly FocusedRowHandle As Integer

            Public Sub New(ByVal prevFocusedRowHandle As Integer, ByVal focusedRowHandle As Integer)
                Me.PrevFocusedRowHandle = prevFocusedRowHandle
                Me.FocusedRowHandle = focusedRowHandle
            End Sub
        End Class

        ''' <summary>A view of a GridControl; GotFocus/LostFocus follow the grid's DataGridView.</summary>
        Public MustInherit Class BaseView
            Implements System.ComponentModel.ISupportInitialize

            Private m_grid As GridControl
            Protected InitCount As Integer
            Public Name As String = ""

            Public Event GotFocus As EventHandler
            Public Event LostFocus As EventHandler

            Public Property GridControl As GridControl
                Get
                    Return m_grid
                End Get
                Set(ByVal value As GridControl)
                    If value Is m_grid Then Return
                    m_grid = value
                    If value Is Nothing Then Return
                    value.MainView = Me
                    Attached()
                End Set
            End Property

            Protected MustOverride Sub Attached()
            Friend MustOverride Sub OnDataChanged()
            Friend MustOverride Sub FormatCell(ByVal e As DataGridViewCellFormattingEventArgs)

            Friend Sub OnGridEnter()
                RaiseEvent GotFocus(Me, EventArgs.Empty)
            End Sub

            Friend Sub OnGridLeave()
                RaiseEvent LostFocus(Me, EventArgs.Empty)
            End Sub

            Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
                InitCount += 1
            End Sub

            Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
                If InitCount > 0 Then InitCount -= 1
                If InitCount = 0 AndAlso m_grid IsNot Nothing Then Attached()
            End Sub
        End Class

    End Namespace

    Namespace Views.Grid

        Public Enum GroupFooterShowMode
            Hidden
            VisibleIfExpanded
        End Enum

        Public Enum NewItemRowPosition
            None
            Bottom
        End Enum

        ''' <summary>Options of a view; those with a visible effect apply to the grid at once.</summary>
        Public Class GridViewOption
            Protected ReadOnly View As GridView

            Friend Sub New(ByVal view As GridView)
                Me.View = view
            End Sub
        End Class

        Public Class GridOptionsView
            Inherits GridViewOption

            Private m_columnAutoWidth As Boolean = True
            Private m_showIndicator As Boolean = True
            ''' <summary>
            ''' Only recorded in this stub: no new-item row, filter panel or group panel is ever
            ''' drawn. DevExpress shows the group panel by default.
            ''' </summary>
            Public NewItemRowPosition As NewItemRowPosition
            Public ShowFilterPanelMode As Base.ShowFilterPanelMode
            Public ShowGroupPanel As Boolean = True

            Friend Sub New(ByVal view As GridView)
                MyBase.New(view)
            End Sub

            Public Property ColumnAutoWidth As Boolean
                Get
                    Return m_columnAutoWidth
                End Get
                Set(ByVal value As Boolean)
                    m_columnAutoWidth = value
                    View.UpdateGrid()
                End Set
            End Property

            Public Property ShowIndicator As Boolean
                Get
                    Return m_showIndicator
                End Get
                Set(ByVal value As Boolean)
                    m_showIndicator = value
                    View.UpdateGrid()
                End Set
            End Property
        End Class

        Public Class GridOptionsBehavior
            Inherits GridViewOption

            Private m_editable As Boolean = True

            Friend Sub New(ByVal view As GridView)
                MyBase.New(view)
            End Sub

            Public Property Editable As Boolean
                Get
                    Return m_editable
                End Get
                Set(ByVal value As Boolean)
                    m_editable = value
                    View.UpdateGrid()
                End Set
            End Property
        End Class

        Public Class GridOptionsSelection
            Inherits GridViewOption

            Private m_enableAppearanceFocusedRow As Boolean = True

            Friend Sub New(ByVal view As GridView)
                MyBase.New(view)
            End Sub

            Public Property EnableAppearanceFocusedRow As Boolean
                Get
                    Return m_enableAppearanceFocusedRow
                End Get
                Set(ByVal value As Boolean)
                    m_enableAppearanceFocusedRow = value
                    View.UpdateGrid()
                End Set
            End Property
        End Class

        Public Class GridOptionsCustomization
            Public AllowRowSizing As Boolean
        End Class

        Public Class GridOptionsFilter
            Public AllowFilterEditor As Boolean = True
        End Class

        Public Class GridOptionsNavigation
            Public EnterMoveNextColumn As Boolean
            Public UseTabKey As Boolean = True
        End Class

        Public Class GridViewAppearances
            Public ReadOnly Row As New DevExpress.Utils.AppearanceObject
            Public ReadOnly HeaderPanel As New DevExpress.Utils.AppearanceObject
            Public ReadOnly FocusedCell As New DevExpress.Utils.AppearanceObject
        End Class

        ''' <summary>
        ''' The grid view: its Columns decide what the DataGridView of its GridControl shows (the
        ''' visible ones, in VisibleIndex order, with Caption and Width); the focused row is the
        ''' Position of the grid's list.
        ''' </summary>
        Public Class GridView
            Inherits Base.BaseView

            Private m_lastHandle As Integer = -1
            Private m_lastRow As DataRow
            Private m_rowHeight As Integer = -1
            Private m_horzScrollVisibility As Base.ScrollVisibility
            Public ReadOnly Columns As Global.DevExpress.XtraGrid.Columns.GridColumnCollection
            Public ReadOnly FormatConditions As StyleFormatConditionCollection
            Public ReadOnly OptionsView As GridOptionsView
            Public ReadOnly OptionsBehavior As GridOptionsBehavior
            Public ReadOnly OptionsSelection As GridOptionsSelection
            Public ReadOnly OptionsCustomization As New GridOptionsCustomization
            Public ReadOnly OptionsFilter As New GridOptionsFilter
            Public ReadOnly OptionsNavigation As New GridOptionsNavigation
            Public ReadOnly Appearance As New GridViewAppearances
            Public ActiveFilterEnabled As Boolean = True
            Public CustomizationFormBounds As Rectangle
            Public GroupFooterShowMode As GroupFooterShowMode
            Public MinRowHeight As Integer

            Public Sub New()
                Columns = New Global.DevExpress.XtraGrid.Columns.GridColumnCollection(Me)
                FormatConditions = New StyleFormatConditionCollection(Me)
                OptionsView = New GridOptionsView(Me)
                OptionsBehavior = New GridOptionsBehavior(Me)
                OptionsSelection = New GridOptionsSelection(Me)
                AddHandler Appearance.Row.Changed, Sub(s, e) UpdateGrid()
                AddHandler Appearance.HeaderPanel.Changed, Sub(s, e) UpdateGrid()
                AddHandler Appearance.FocusedCell.Changed, Sub(s, e) UpdateGrid()
            End Sub

            Public Property RowHeight As Integer
                Get
                    Return m_rowHeight
                End Get
                Set(ByVal value As Integer)
                    m_rowHeight = value
                    UpdateGrid()
                End Set
            End Property

            Public Property HorzScrollVisibility As Base.ScrollVisibility
                Get
                    Return m_horzScrollVisibility
                End Get
                Set(ByVal value As Base.ScrollVisibility)
                    m_horzScrollVisibility = value
                    UpdateGrid()
                End Set
            End Property

            ''' <summary>Number of rows shown.</summary>
            Public ReadOnly Property RowCount As Integer
                Get
                    If List Is Nothing Then Return 0
                    Return List.Count
                End Get
            End Property

            ''' <summary>Index of the focused row among the rows shown; -1 when there is none.</summary>
            Public Property FocusedRowHandle As Integer
                Get
                    ' With no rows this stub gives -1, while DevExpress gives
                    ' GridControl.InvalidRowHandle, the lowest Integer. A handle here is simply
                    ' the row's position in the list, while DevExpress gives group rows negative
                    ' handles.
                    If RowCount = 0 Then Return -1
                    Return List.Position
                End Get
                Set(ByVal value As Integer)
                    If RowCount = 0 Then Return
                    List.Position = Math.Max(0, Math.Min(value, RowCount - 1))
                    OnDataChanged()
                End Set
            End Property

            ''' <summary>The DataRow shown at that row index, or Nothing.</summary>
            Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
                If rowHandle < 0 OrElse rowHandle >= RowCount Then Return Nothing
                Dim drv As DataRowView = TryCast(List(rowHandle), DataRowView)
                If drv Is Nothing Then Return Nothing
                Return drv.Row
            End Function

            Public Sub MoveNext()
                If RowCount > 0 Then FocusedRowHandle = FocusedRowHandle + 1
            End Sub

            Public Sub MovePrev()
                If RowCount > 0 Then FocusedRowHandle = FocusedRowHandle - 1
            End Sub

            ''' <summary>Sizes every shown column to its contents and keeps the widths.</summary>
            Public Sub BestFitColumns()
                If GridControl Is Nothing Then Return
                Dim dgv As DataGridView = GridControl.Grid
                dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
                For Each dc As DataGridViewColumn In dgv.Columns
                    DirectCast(dc.Tag, Global.DevExpress.XtraGrid.Columns.GridColumn).SetWidth(dc.Width)
                Next
            End Sub

            Private ReadOnly Property List As BindingSource
                Get
                    If GridControl Is Nothing Then Return Nothing
                    Return GridControl.List
                End Get
            End Property

            ''' <summary>The visible columns in VisibleIndex order (ties keep the Columns order).</summary>
            Friend Function VisibleColumns() As List(Of Global.DevExpress.XtraGrid.Columns.GridColumn)
                Dim vis As New List(Of Global.DevExpress.XtraGrid.Columns.GridColumn)
                For Each c As Global.DevExpress.XtraGrid.Columns.GridColumn In Columns
                    If c.Visible Then vis.Add(c)
                Next
                vis.Sort(Function(a, b) If(a.Order <> b.Order, a.Order.CompareTo(b.Order), Columns.IndexOf(a).CompareTo(Columns.IndexOf(b))))
                Return vis
            End Function

            ''' <summary>Makes the DataGridView's columns the visible columns, in order.</summary>
            Friend Sub LayoutColumns()
                If GridControl Is Nothing OrElse InitCount > 0 Then Return
                Dim dgv As DataGridView = GridControl.Grid
                Dim vis As List(Of Global.DevExpress.XtraGrid.Columns.GridColumn) = VisibleColumns()
                Dim bSame As Boolean = dgv.Columns.Count = vis.Count
                For i As Integer = 0 To vis.Count - 1
                    If Not bSame Then Exit For
                    bSame = dgv.Columns(i).Tag Is vis(i) AndAlso dgv.Columns(i).DataPropertyName = vis(i).FieldName
                Next
                If Not bSame Then
                    Dim nCol As Integer = 0
                    If dgv.CurrentCell IsNot Nothing Then nCol = vis.IndexOf(TryCast(dgv.Columns(dgv.CurrentCell.ColumnIndex).Tag, Global.DevExpress.XtraGrid.Columns.GridColumn))
                    GridControl.Syncing = True
                    Try
                        dgv.Columns.Clear()
                        For Each c As Global.DevExpress.XtraGrid.Columns.GridColumn In vis
                            Dim dc As New DataGridViewTextBoxColumn
                            dc.Tag = c
                            dc.Name = c.Name
                            dc.DataPropertyName = c.FieldName
                            ' Every column is made not sortable here, so a header click never
                            ' sorts. A DevExpress grid sorts on a header click by default.
                            dc.SortMode = DataGridViewColumnSortMode.NotSortable
                            dgv.Columns.Add(dc)
                        Next
                    Finally
                        GridControl.Syncing = False
                    End Try
                    GridControl.ShowPosition()
                    If nCol > 0 Then MoveFocusedColumn(nCol)
                End If
                For Each dc As DataGridViewColumn In dgv.Columns
                    Dim c As Global.DevExpress.XtraGrid.Columns.GridColumn = DirectCast(dc.Tag, Global.DevExpress.XtraGrid.Columns.GridColumn)
                    dc.HeaderText = If(c.Caption <> "", c.Caption, c.FieldName)
                    dc.Width = Math.Max(c.Width, dc.MinimumWidth)
                    dc.DefaultCellStyle.Format = c.FormatString
                    If c.FormatString <> "" Then dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Next
            End Sub

            ''' <summary>Applies the view's options and appearance to the DataGridView.</summary>
            Friend Sub UpdateGrid()
                If GridControl Is Nothing OrElse InitCount > 0 Then Return
                Dim dgv As DataGridView = GridControl.Grid
                dgv.RowHeadersVisible = OptionsView.ShowIndicator
                dgv.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                dgv.ReadOnly = Not OptionsBehavior.Editable
                dgv.SelectionMode = If(OptionsSelection.EnableAppearanceFocusedRow, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
                dgv.ScrollBars = If(HorzScrollVisibility = Base.ScrollVisibility.Never, ScrollBars.Vertical, ScrollBars.Both)
                ' Only the fonts of Row and HeaderPanel and the back colour of FocusedCell are
                ' applied here. A BackColor or ForeColor set on Row is ignored in this stub,
                ' whereas DevExpress paints the rows with them.
                If Appearance.Row.FontSet Then dgv.DefaultCellStyle.Font = Appearance.Row.Font
                If Appearance.HeaderPanel.FontSet Then dgv.ColumnHeadersDefaultCellStyle.Font = Appearance.HeaderPanel.Font
                If Not Appearance.FocusedCell.BackColor.IsEmpty Then
                    dgv.DefaultCellStyle.SelectionBackColor = Appearance.FocusedCell.BackColor
                    dgv.DefaultCellStyle.SelectionForeColor = dgv.DefaultCellStyle.ForeColor
                End If
                ' Mono draws no text in a cell lower than the font's height plus the cell padding.
                dgv.ColumnHeadersHeight = Math.Max(dgv.ColumnHeadersHeight, Appearance.HeaderPanel.Font.Height + 9)
                Dim nHeight As Integer = Math.Max(Math.Max(RowHeight, MinRowHeight), Appearance.Row.Font.Height + 8)
                dgv.RowTemplate.Height = nHeight
                For Each r As DataGridViewRow In dgv.Rows
                    r.Height = nHeight
                Next
            End Sub

            ''' <summary>Redraws the rows, e.g. after a format condition is added.</summary>
            Friend Sub Repaint()
                If GridControl IsNot Nothing Then GridControl.Grid.Invalidate()
            End Sub

            ''' <summary>Moves the DataGridView's current cell by nStep shown columns on the focused row.</summary>
            Protected Sub MoveFocusedColumn(ByVal nStep As Integer)
                If GridControl Is Nothing Then Return
                Dim dgv As DataGridView = GridControl.Grid
                Dim nRow As Integer = FocusedRowHandle
                If dgv.Columns.Count = 0 OrElse nRow < 0 OrElse nRow >= dgv.Rows.Count Then Return
                Dim nCol As Integer = nStep
                If dgv.CurrentCell IsNot Nothing Then nCol += dgv.CurrentCell.ColumnIndex
                nCol = Math.Max(0, Math.Min(nCol, dgv.Columns.Count - 1))
                dgv.CurrentCell = dgv(nCol, nRow)
            End Sub

            ''' <summary>The colour of a row's cell in a column: the first format condition that matches.</summary>
            Protected Overridable Function RowBackColor(ByVal row As DataRow, ByVal column As Global.DevExpress.XtraGrid.Columns.GridColumn) As Color
                For Each fc As StyleFormatCondition In FormatConditions
                    If (fc.ApplyToRow OrElse fc.Column Is column) AndAlso Not fc.Appearance.BackColor.IsEmpty AndAlso fc.Matches(row) Then
                        Return fc.Appearance.BackColor
                    End If
                Next
                Return Color.Empty
            End Function

            ''' <summary>
            ''' This is empty, and the stub declares no FocusedRowChanged event, so only an override
            ''' sees the change. DevExpress's GridView raises FocusedRowChanged for its handlers.
            ''' </summary>
            Protected Overridable Sub OnFocusedRowChanged(ByVal e As Base.FocusedRowChangedEventArgs)
            End Sub

            Protected Overrides Sub Attached()
                LayoutColumns()
                UpdateGrid()
                OnDataChanged()
            End Sub

            ''' <summary>Raises the focused-row change when another row, or another DataRow, is focused.</summary>
            Friend Overrides Sub OnDataChanged()
                Dim nHandle As Integer = FocusedRowHandle
                Dim row As DataRow = GetDataRow(nHandle)
                If nHandle = m_lastHandle AndAlso row Is m_lastRow Then Return
                Dim nPrev As Integer = m_lastHandle
                m_lastHandle = nHandle
                m_lastRow = row
                OnFocusedRowChanged(New Base.FocusedRowChangedEventArgs(nPrev, nHandle))
            End Sub

            Friend Overrides Sub FormatCell(ByVal e As DataGridViewCellFormattingEventArgs)
                If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
                Dim row As DataRow = GetDataRow(e.RowIndex)
                If row Is Nothing Then Return
                Dim c As Color = RowBackColor(row, TryCast(GridControl.Grid.Columns(e.ColumnIndex).Tag, Global.DevExpress.XtraGrid.Columns.GridColumn))
                If Not c.IsEmpty Then e.CellStyle.BackColor = c
            End Sub
        End Class

    End Namespace

End Namespace
