' Small stand-in for the ComponentOne List control library, which is not available here.
' Written from the callers in src/: only C1Combo and the members those files use. C1Combo is an
' owner-drawn ComboBox whose items are rows of columns (AddItem splits on AddItemSeparator); the
' first column is the text shown, and styles added with AddCellStyle/AddRegexCellStyle change how
' matching rows are drawn.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace C1.Win.C1List

    <Flags()> Public Enum CellStyleFlag
        NormalCell = 0
        CurrentCell = 1
        MarqueeRow = 2
        SelectedRow = 8
    End Enum

    Public Enum VisualStyle
        Custom = 0
        Office2007Blue = 2
    End Enum

    Public Enum LineStyleEnum
        None = 0
    End Enum

    Public Enum DataModeEnum
        Normal = 0
        AddItem = 1
    End Enum

    Public Enum ComboStyleEnum
        DropdownCombo = 0
        DropdownList = 2
    End Enum

    Public Enum SortDirEnum
        Ascending = 0
        Descending = 1
    End Enum

    ''' <summary>Display attributes for list rows; empty values keep the combo's own.</summary>
    Public Class Style
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
    End Class

    Public Class StyleCollection
        Inherits System.Collections.ObjectModel.Collection(Of Style)
    End Class

    Public Class RowDivider
        Public Property Color As Color = Color.DarkGray
        Public Property Style As LineStyleEnum = LineStyleEnum.None
    End Class

    ''' <summary>Drop-down list of multi-column rows built on ComboBox.</summary>
    Public Class C1Combo
        Inherits ComboBox
        Implements ISupportInitialize

        ''' <summary>One list row: its column texts; the first one is what the combo shows.</summary>
        Private Class ComboRow
            Public ReadOnly Cells() As String
            Public Sub New(cells() As String)
                Me.Cells = cells
            End Sub
            Public Overrides Function ToString() As String
                Return If(Cells.Length > 0, Cells(0), "")
            End Function
        End Class

        Private Class ConditionStyle
            Public Condition As CellStyleFlag
            Public Style As Style
            Public Pattern As Regex
        End Class

        Public Event RowChange As EventHandler

        Private ReadOnly _styles As New StyleCollection()
        Private ReadOnly _conditionStyles As New List(Of ConditionStyle)
        Private ReadOnly _images As New List(Of Image)
        Private ReadOnly _rowDivider As New RowDivider()
        Private _comboStyle As ComboStyleEnum = ComboStyleEnum.DropdownCombo
        Private _row As Integer = -1

        Public Property AddItemSeparator As Char = ";"c
        Public Property DataMode As DataModeEnum = DataModeEnum.Normal
        Public Property VisualStyle As VisualStyle = VisualStyle.Custom
        Public Property AllowColSelect As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property Caption As String = ""
        Public Property CaptionHeight As Integer = 17
        Public Property CaptionVisible As Boolean = True
        Public Property CharacterCasing As CharacterCasing = CharacterCasing.Normal
        Public Property ColumnCaptionHeight As Integer = 17
        Public Property ColumnFooterHeight As Integer = 17
        Public Property ColumnWidth As Integer = 100
        Public Property DefColWidth As Integer = 100
        Public Property ContentHeight As Integer = 16
        Public Property DeadAreaBackColor As Color = Color.Empty
        Public Property EditorBackColor As Color = SystemColors.Window
        Public Property EditorFont As Font
        Public Property EditorForeColor As Color = SystemColors.WindowText
        Public Property EditorHeight As Integer = 16
        Public Property EmptyRows As Boolean
        ''' <summary>Height of the drop-down rows in the original; kept but not applied.</summary>
        Public Shadows Property ItemHeight As Integer = 15
        Public Property LimitToList As Boolean
        Public Property MatchEntryTimeout As Long = 2000
        Public Property MouseCursor As Cursor = Cursors.Default
        ''' <summary>Serialized layout written by the designer; kept as text.</summary>
        Public Property PropBag As String = ""
        Public Property RowSubDividerColor As Color = Color.DarkGray
        Public Property ScrollTips As Boolean

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property ComboStyle As ComboStyleEnum
            Get
                Return _comboStyle
            End Get
            Set(value As ComboStyleEnum)
                _comboStyle = value
                DropDownStyle = If(value = ComboStyleEnum.DropdownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public ReadOnly Property Styles As StyleCollection
            Get
                Return _styles
            End Get
        End Property

        Public ReadOnly Property Images As List(Of Image)
            Get
                Return _images
            End Get
        End Property

        Public ReadOnly Property RowDivider As RowDivider
            Get
                Return _rowDivider
            End Get
        End Property

        ''' <summary>Current row of the list (the selected row unless code moved it).</summary>
        Public Property Row As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property ListCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ''' <summary>Adds a row; its columns are the text split on AddItemSeparator.</summary>
        Public Sub AddItem(item As String)
            Dim cells() As String = If(item, "").Split(AddItemSeparator)
            Items.Add(New ComboRow(cells))
        End Sub

        ''' <summary>Column captions; this list shows no column headers, so there is nothing to set.</summary>
        Public Sub AddItemTitles(titles As String)
        End Sub

        Public Sub ClearItems()
            Items.Clear()
            Text = ""
        End Sub

        ''' <summary>Text of a column in a row; empty when the row or column does not exist.</summary>
        Public Overloads Function GetItemText(row As Integer, col As Integer) As String
            If row < 0 OrElse row >= Items.Count Then Return ""
            Dim r As ComboRow = TryCast(Items(row), ComboRow)
            If r Is Nothing Then Return If(col = 0, CStr(Items(row)), "")
            If col < 0 OrElse col >= r.Cells.Length Then Return ""
            Return r.Cells(col)
        End Function

        Public Sub Sort(col As Integer, direction As SortDirEnum)
            Dim rows As New List(Of Object)
            For Each o As Object In Items
                rows.Add(o)
            Next
            Dim keyed = rows.Select(Function(o, i) New With {.Row = o, .Key = GetItemText(i, col)}).ToList()
            Dim ordered = If(direction = SortDirEnum.Descending,
                             keyed.OrderByDescending(Function(k) k.Key, StringComparer.CurrentCulture),
                             keyed.OrderBy(Function(k) k.Key, StringComparer.CurrentCulture)).ToList()
            Dim selected As Object = SelectedItem
            BeginUpdate()
            Items.Clear()
            For Each k In ordered
                Items.Add(k.Row)
            Next
            EndUpdate()
            If selected IsNot Nothing Then SelectedItem = selected
        End Sub

        Public Sub AddCellStyle(condition As CellStyleFlag, style As Style)
            _conditionStyles.Add(New ConditionStyle With {.Condition = condition, .Style = style})
            Invalidate()
        End Sub

        Public Sub AddRegexCellStyle(condition As CellStyleFlag, style As Style, regex As String)
            _conditionStyles.Add(New ConditionStyle With {.Condition = condition, .Style = style, .Pattern = New Regex(regex)})
            Invalidate()
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            _row = SelectedIndex
            RaiseEvent RowChange(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Draws the first column. A style whose condition is NormalCell applies to rows that are not
        ''' highlighted, any other condition to the highlighted row; a regex style also needs the text to match.
        ''' </summary>
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            Dim font As Font = Me.Font
            Dim fore As Color = ForeColor
            Dim back As Color = BackColor
            Dim selected As Boolean = (e.State And DrawItemState.Selected) <> 0
            If selected Then
                fore = SystemColors.HighlightText
                back = SystemColors.Highlight
            End If
            Dim text As String = If(e.Index >= 0, GetItemText(e.Index, 0), Me.Text)
            If e.Index >= 0 Then
                For Each cs As ConditionStyle In _conditionStyles
                    Dim applies As Boolean = If(cs.Condition = CellStyleFlag.NormalCell, Not selected, selected)
                    If applies AndAlso cs.Pattern IsNot Nothing Then applies = cs.Pattern.IsMatch(text)
                    If Not applies OrElse cs.Style Is Nothing Then Continue For
                    If cs.Style.Font IsNot Nothing Then font = cs.Style.Font
                    If Not cs.Style.ForeColor.IsEmpty Then fore = cs.Style.ForeColor
                Next
            End If
            Using b As New SolidBrush(back)
                e.Graphics.FillRectangle(b, e.Bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, text, font, e.Bounds, fore,
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis)
            If (e.State And DrawItemState.Focus) <> 0 AndAlso (e.State And DrawItemState.NoFocusRect) = 0 Then e.DrawFocusRectangle()
        End Sub
    End Class

End Namespace
