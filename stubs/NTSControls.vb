' Stand-in for the maker's NTS* controls (grid, grid view and column, buttons, labels, panels,
' group boxes, text, numeric, combo and check editors), built on the WinForms controls and on the
' DevExpress stand-in in DevExpress.vb. Only the members the picking form uses are here; settings
' that only serve the maker's own checks and messages (field descriptions, lengths and ranges of
' grid columns, db fields) are accepted and have no effect.

Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

''' <summary>Copies an Appearance (colours, font, alignment) set on a DevExpress-like editor onto the plain control.</summary>
Friend Module NTSAppearance
    Friend Sub ApplyAppearance(ByVal ctl As Control, ByVal app As AppearanceObject, ByVal bTransparentOk As Boolean)
        If app.FontSet Then ctl.Font = app.Font
        If Not app.BackColor.IsEmpty AndAlso (app.BackColor.A = 255 OrElse bTransparentOk) Then ctl.BackColor = app.BackColor
        If Not app.ForeColor.IsEmpty Then ctl.ForeColor = app.ForeColor
        Dim tb As TextBox = TryCast(ctl, TextBox)
        If tb IsNot Nothing Then
            Select Case app.TextOptions.HAlignment
                Case HorzAlignment.Far : tb.TextAlign = HorizontalAlignment.Right
                Case HorzAlignment.Center : tb.TextAlign = HorizontalAlignment.Center
                Case HorzAlignment.Near : tb.TextAlign = HorizontalAlignment.Left
            End Select
        End If
    End Sub
End Module

Public Class NTSGrid
    Inherits DevExpress.XtraGrid.GridControl
End Class

Public Class NTSGridColumn
    Inherits DevExpress.XtraGrid.Columns.GridColumn

    Public Enabled As Boolean = True
    Public NTSRepositoryComboBox As Object
    Public NTSRepositoryItemCheck As Object
    Public NTSRepositoryItemMemo As Object
    Public NTSRepositoryItemText As Object

    ''' <summary>Text column: the description and length only serve the maker's checks on edits.</summary>
    Public Sub NTSSetParamSTR(ByVal oMenu As Object, ByVal strDescr As String, ByVal nLen As Integer, Optional ByVal bEmptyOk As Boolean = False)
    End Sub

    ''' <summary>Number column: its values are shown with strFormat (e.g. "#,##0.00"), right-aligned.</summary>
    Public Sub NTSSetParamNUM(ByVal oMenu As Object, ByVal strDescr As String, ByVal strFormat As String, ByVal nLen As Integer,
                              Optional ByVal dMin As Decimal = 0, Optional ByVal dMax As Decimal = 0)
        FormatString = strFormat
        Changed()
    End Sub
End Class

Public Class NTSGridView
    Inherits DevExpress.XtraGrid.Views.Grid.GridView

    Private m_backColorColumn As String = ""
    Public Enabled As Boolean = True
    Public NTSAllowInsert As Boolean = True
    Public NTSAllowDelete As Boolean = True
    Public NTSAllowUpdate As Boolean = True
    Public NTSMenuContext As Object

    Public Event NTSFocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)

    Public Sub NTSSetParam(ByVal oMenu As Object, ByVal strDescr As String)
    End Sub

    ''' <summary>The focused row's DataRow, Nothing when the grid has no rows.</summary>
    Public Function NTSGetCurrentDataRow() As DataRow
        Return GetDataRow(FocusedRowHandle)
    End Function

    Public Sub NTSMoveNextColunn()
        MoveFocusedColumn(1)
    End Sub

    Public Sub NTSMovePreviousColunn()
        MoveFocusedColumn(-1)
    End Sub

    ''' <summary>Rows take their colour from this column's Integer ARGB value (when no format condition colours them).</summary>
    Public Sub AddColumnBackColor(ByVal strColumn As String)
        m_backColorColumn = strColumn
        Repaint()
    End Sub

    Protected Overrides Function RowBackColor(ByVal row As DataRow, ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As Color
        Dim c As Color = MyBase.RowBackColor(row, column)
        If Not c.IsEmpty OrElse m_backColorColumn = "" OrElse Not row.Table.Columns.Contains(m_backColorColumn) Then Return c
        Dim value As Object = row(m_backColorColumn)
        If IsDBNull(value) OrElse Convert.ToString(value) = "" Then Return c
        Dim nArgb As Long = CLng(value)
        If nArgb > Integer.MaxValue Then nArgb -= 4294967296L
        Return Color.FromArgb(CInt(nArgb))
    End Function

    Protected Overrides Sub OnFocusedRowChanged(ByVal e As FocusedRowChangedEventArgs)
        RaiseEvent NTSFocusedRowChanged(Me, e)
    End Sub
End Class

Public Class NTSButton
    Inherits Button

    Public ReadOnly Appearance As New AppearanceObject
    Public ImageText As String = ""
    Public NTSContextMenu As Object

    Public Sub New()
        TextImageRelation = TextImageRelation.ImageBeforeText
        AddHandler Appearance.Changed, Sub(s, e) ApplyAppearance(Me, Appearance, True)
    End Sub
End Class

Public Class NTSLabel
    Inherits Label

    Public NTSDbField As String = ""
    Public Tooltip As String = ""
End Class

Public Class NTSPanel
    Inherits Panel
    Implements System.ComponentModel.ISupportInitialize

    Private m_borderStyle As DevExpress.XtraEditors.Controls.BorderStyles
    Public ReadOnly Appearance As New AppearanceObject
    Public ReadOnly LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
    Public NTSActiveTrasparency As Boolean

    Public Sub New()
        MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        AddHandler Appearance.Changed, Sub(s, e) ApplyAppearance(Me, Appearance, True)
    End Sub

    Public Shadows Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
        Get
            Return m_borderStyle
        End Get
        Set(ByVal value As DevExpress.XtraEditors.Controls.BorderStyles)
            m_borderStyle = value
            MyBase.BorderStyle = If(value = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
        End Set
    End Property

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class

Public Class NTSGroupBox
    Inherits GroupBox
    Implements System.ComponentModel.ISupportInitialize

    Public ReadOnly Appearance As New AppearanceObject

    Public Sub New()
        AddHandler Appearance.Changed, Sub(s, e) ApplyAppearance(Me, Appearance, True)
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>Text editor of the maker: a TextBox with DevExpress-like Properties.</summary>
Public MustInherit Class NTSTextEdit
    Inherits TextBox

    Public ReadOnly Properties As New RepositoryItemButtonEdit
    Public NTSDbField As String = ""
    Public NTSForzaVisZoom As Boolean
    Public NTSOldValue As String = ""

    Public Sub New()
        AddHandler Properties.Changed, AddressOf ApplyProperties
    End Sub

    Private Sub ApplyProperties(ByVal sender As Object, ByVal e As EventArgs)
        ApplyAppearance(Me, Properties.Appearance, False)
        AutoSize = Properties.AutoHeight
        If Properties.MaxLength > 0 Then MaxLength = Properties.MaxLength
    End Sub

    Public Property EditValue As Object
        Get
            Return Text
        End Get
        Set(ByVal value As Object)
            Text = Convert.ToString(value)
        End Set
    End Property
End Class

Public Class NTSTextBoxStr
    Inherits NTSTextEdit

    ''' <summary>nLen above 0 limits the text length.</summary>
    Public Sub NTSSetParam(ByVal oMenu As Object, ByVal strDescr As String, ByVal nLen As Integer)
        If nLen > 0 Then MaxLength = nLen
    End Sub
End Class

Public Class NTSTextBoxNum
    Inherits NTSTextEdit

    Public NTSFormat As String = ""

    ''' <summary>The value as a number (0 when the text is not one).</summary>
    Public Property TextDec As Decimal
        Get
            Dim d As Decimal
            If Decimal.TryParse(Text, d) Then Return d
            Return 0
        End Get
        Set(ByVal value As Decimal)
            Text = value.ToString()
        End Set
    End Property

    Public Sub NTSSetParam(ByVal oMenu As Object, ByVal strDescr As String, ByVal strFormat As String, ByVal nLen As Integer,
                           Optional ByVal dMin As Decimal = 0, Optional ByVal dMax As Decimal = 0)
        NTSFormat = strFormat
    End Sub

    ''' <summary>Takes only what a number can hold: digits, the decimal separator, a sign.</summary>
    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso Not "+-".Contains(e.KeyChar) AndAlso
           e.KeyChar.ToString <> Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then e.Handled = True
        MyBase.OnKeyPress(e)
    End Sub

    ''' <summary>Left empty, or without a number, the box reads 0.</summary>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not IsNumeric(Text) Then Text = "0"
        MyBase.OnValidating(e)
    End Sub
End Class

Public Class NTSCheckBox
    Inherits CheckBox

    Public ReadOnly Properties As New RepositoryItemCheckEdit
    Public NTSCheckValue As String = "S"
    Public NTSUnCheckValue As String = "N"

    Public Sub New()
        AddHandler Properties.Changed, AddressOf ApplyProperties
    End Sub

    Private Sub ApplyProperties(ByVal sender As Object, ByVal e As EventArgs)
        ApplyAppearance(Me, Properties.Appearance, True)
        Text = Properties.Caption
    End Sub

    ''' <summary>Checked; set with a Boolean or with NTSCheckValue/NTSUnCheckValue.</summary>
    Public Property EditValue As Object
        Get
            Return Checked
        End Get
        Set(ByVal value As Object)
            If TypeOf value Is Boolean Then
                Checked = CBool(value)
            Else
                Checked = Convert.ToString(value) = NTSCheckValue
            End If
        End Set
    End Property

    Public Sub NTSSetParam(ByVal oMenu As Object, ByVal strDescr As String, ByVal strCheckValue As String, ByVal strUnCheckValue As String)
        NTSCheckValue = strCheckValue
        NTSUnCheckValue = strUnCheckValue
    End Sub
End Class

''' <summary>
''' Combo bound with DataSource/ValueMember/DisplayMember. Each combo keeps its own position, also
''' when two combos share a DataTable. SelectedValueChanged fires once per new value: when a bound
''' list gets its first row selected, when the user or the code picks another row; not while a bound
''' combo still lacks its ValueMember nor when nothing is selected. SelectedItem is the text shown.
''' </summary>
Public Class NTSComboBox
    Inherits ComboBox

    Private Shared ReadOnly NoValue As New Object
    Private m_lastValue As Object = NoValue
    Private m_raising As Boolean
    Public ReadOnly Properties As New RepositoryItemComboBox
    Public NTSDbField As String = ""

    Public Sub New()
        BindingContext = New BindingContext()
        AddHandler Properties.Changed, AddressOf ApplyProperties
        ApplyProperties(Nothing, EventArgs.Empty)
    End Sub

    Private Sub ApplyProperties(ByVal sender As Object, ByVal e As EventArgs)
        ApplyAppearance(Me, Properties.Appearance, False)
        If Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard Then
            DropDownStyle = ComboBoxStyle.DropDown
        Else
            DropDownStyle = ComboBoxStyle.DropDownList
        End If
        MaxDropDownItems = Math.Max(1, Math.Min(100, Properties.DropDownRows))
    End Sub

    Public Sub NTSSetParam(ByVal strDescr As String)
    End Sub

    Private ReadOnly Property Bound As Boolean
        Get
            Return DataSource Is Nothing OrElse ValueMember <> ""
        End Get
    End Property

    Public Shadows Property SelectedValue As Object
        Get
            If SelectedIndex < 0 Then Return Nothing
            Return MyBase.SelectedValue
        End Get
        Set(ByVal value As Object)
            SelectedIndex = IndexOfValue(value)
        End Set
    End Property

    Public Shadows ReadOnly Property SelectedItem As Object
        Get
            If SelectedIndex < 0 Then Return Nothing
            Return GetItemText(MyBase.SelectedItem)
        End Get
    End Property

    ''' <summary>The selected value; the typed text when it is no item of the list.</summary>
    Public Property EditValue As Object
        Get
            If SelectedIndex >= 0 AndAlso Bound AndAlso Text = GetItemText(MyBase.SelectedItem) Then Return SelectedValue
            Return Text
        End Get
        Set(ByVal value As Object)
            Dim nIndex As Integer = IndexOfValue(value)
            SelectedIndex = nIndex
            If nIndex < 0 AndAlso DropDownStyle <> ComboBoxStyle.DropDownList Then Text = Convert.ToString(value)
        End Set
    End Property

    Private Function IndexOfValue(ByVal value As Object) As Integer
        If value Is Nothing OrElse Not Bound Then Return -1
        For i As Integer = 0 To Items.Count - 1
            If Convert.ToString(FilterItemOnProperty(Items(i), ValueMember)) = Convert.ToString(value) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Mono drops the selection when rows are added to the bound list; keep it, as WinForms on .NET does.</summary>
    Protected Overrides Sub SetItemsCore(ByVal value As System.Collections.IList)
        Dim valore As Object = If(SelectedIndex >= 0 AndAlso SelectedIndex < value.Count AndAlso Bound, MyBase.SelectedValue, Nothing)
        MyBase.SetItemsCore(value)
        If valore IsNot Nothing AndAlso SelectedIndex < 0 Then SelectedIndex = IndexOfValue(valore)
    End Sub

    Private Sub CheckValue()
        If Not Bound OrElse SelectedIndex < 0 Then Return
        Dim value As Object = SelectedValue
        If Object.Equals(value, m_lastValue) Then Return
        m_lastValue = value
        m_raising = True
        Try
            MyBase.OnSelectedValueChanged(EventArgs.Empty)
        Finally
            m_raising = False
        End Try
    End Sub

    Protected Overrides Sub OnSelectedValueChanged(ByVal e As EventArgs)
        If m_raising Then
            MyBase.OnSelectedValueChanged(e)
        Else
            CheckValue()
        End If
    End Sub

    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
        MyBase.OnSelectedIndexChanged(e)
        CheckValue()
    End Sub

    Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
        m_lastValue = NoValue
        MyBase.OnDataSourceChanged(e)
        CheckValue()
    End Sub

    Protected Overrides Sub OnValueMemberChanged(ByVal e As EventArgs)
        MyBase.OnValueMemberChanged(e)
        CheckValue()
    End Sub
End Class
