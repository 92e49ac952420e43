' Small stand-in for the ComponentOne Input control library, which is not available here.
' Written from the callers in src/: only the members those files use. C1TextBox is a TextBox that
' also exposes its text as a typed Value (with FormatType formatting and post-validation against
' value intervals); C1DateEdit adds a drop-down MonthCalendar, C1NumericEdit holds a number,
' C1Label is a Label and C1Button a Button.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Namespace C1.Win.C1Input

    Public Enum VisualStyle
        Custom = 0
        Office2007Blue = 2
    End Enum

    ''' <summary>How a value is turned into text (numbering is this stand-in's own).</summary>
    Public Enum FormatTypeEnum
        DefaultFormat = 0
        StandardNumber = 6
        GeneralNumber = 10
        [Integer] = 12
        DateFull = 16
        ShortDate = 18
        ShortDateLongTime = 24
        ShortDateCurrentCulture = 26
        CustomTextInput = 30
    End Enum

    <Flags()> Public Enum DropDownControlButtonFlags
        None = 0
        DropDown = 2
    End Enum

    <Flags()> Public Enum PostValidationInheritFlags
        None = 0
        CaseSensitive = 1
        ErrorMessage = 2
        ValueInterval = 4
        All = 7
    End Enum

    <Flags()> Public Enum NumericInputKeyFlags
        None = 0
        [Decimal] = 8
    End Enum

    ''' <summary>Range of allowed values; either end may be inclusive.</summary>
    Public Class ValueInterval
        Private ReadOnly LowerValue As Object
        Private ReadOnly UpperValue As Object
        Private ReadOnly IncludeLower As Boolean
        Private ReadOnly IncludeUpper As Boolean

        Public Sub New(lowerValue As Object, upperValue As Object, includeLower As Boolean, includeUpper As Boolean)
            Me.LowerValue = lowerValue
            Me.UpperValue = upperValue
            Me.IncludeLower = includeLower
            Me.IncludeUpper = includeUpper
        End Sub

        Friend Function Contains(value As Object) As Boolean
            Return Check(LowerValue, value, IncludeLower) AndAlso Check(value, UpperValue, IncludeUpper)
        End Function

        Private Shared Function Check(low As Object, high As Object, inclusive As Boolean) As Boolean
            If low Is Nothing OrElse high Is Nothing OrElse TypeOf low Is DBNull OrElse TypeOf high Is DBNull Then Return True
            Dim res As Integer
            If TypeOf low Is Date OrElse TypeOf high Is Date Then
                res = CDate(low).CompareTo(CDate(high))
            Else
                res = Convert.ToDecimal(low).CompareTo(Convert.ToDecimal(high))
            End If
            Return res < 0 OrElse (inclusive AndAlso res = 0)
        End Function
    End Class

    Public Class ValueIntervalCollection
        Inherits System.Collections.ObjectModel.Collection(Of ValueInterval)
    End Class

    ''' <summary>Checks made when the user leaves the control: the text must parse and fall in an interval.</summary>
    Public Class PostValidation
        Public Property Inherit As PostValidationInheritFlags = PostValidationInheritFlags.All
        Public Property ErrorMessage As String = ""
        Private ReadOnly _intervals As New ValueIntervalCollection()

        Public ReadOnly Property Intervals As ValueIntervalCollection
            Get
                Return _intervals
            End Get
        End Property
    End Class

    ''' <summary>Settings of the C1DateEdit drop-down calendar.</summary>
    Public Class DropDownCalendar
        Public Property TodayText As String = "Today"
        Public Property ClearText As String = "Clear"
        ''' <summary>Date shown as today; Date.MinValue means the real current date.</summary>
        Public Property TodayDate As Date = Date.MinValue
    End Class

    Public Class DropDownCalculator
        ''' <summary>
        ''' Never read in this stub, because no calculator is ever shown.
        ''' </summary>
        Public Property DisplayFormat As String = ""
    End Class

    ''' <summary>TextBox whose text is also a typed Value.</summary>
    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Private _dataType As Type = GetType(String)
        Private _nullText As String = ""
        Private ReadOnly _postValidation As New PostValidation()

        ''' <summary>
        ''' TextDetached is only stored in this stub, so Text and Value stay linked, because Value
        ''' always parses the current Text. In the library, setting it True lets Text differ from
        ''' Value.
        ''' </summary>
        Public Property TextDetached As Boolean
        ''' <summary>
        ''' Only stored in this stub; no theme is ever drawn from it. In the library the style
        ''' changes the control's look.
        ''' </summary>
        Public Property VisualStyle As VisualStyle = VisualStyle.Custom
        Public Property VisualStyleBaseStyle As VisualStyle = VisualStyle.Custom
        Public Property FormatType As FormatTypeEnum = FormatTypeEnum.DefaultFormat
        ''' <summary>Keys with a special meaning; Decimal makes the keypad decimal key type the culture's separator.</summary>
        Public Property NumericInputKeys As NumericInputKeyFlags = NumericInputKeyFlags.Decimal
        Public Property DisableOnNoData As Boolean

        ''' <summary>
        ''' Empty in this stub, so designer-set properties such as DataType or NullText take effect
        ''' as they are assigned. Nothing is held back until EndInit as it is in the library.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property DataType As Type
            Get
                Return _dataType
            End Get
            Set(value As Type)
                _dataType = If(value, GetType(String))
            End Set
        End Property

        ''' <summary>Text shown when the value is empty (DBNull).</summary>
        Public Property NullText As String
            Get
                Return _nullText
            End Get
            Set(value As String)
                _nullText = If(value, "")
                If Text.Length = 0 Then Text = _nullText
            End Set
        End Property

        Public ReadOnly Property PostValidation As PostValidation
            Get
                Return _postValidation
            End Get
        End Property

        Private ReadOnly Property IsNumberType As Boolean
            Get
                Select Case Type.GetTypeCode(_dataType)
                    Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                        Return True
                End Select
                Return False
            End Get
        End Property

        ''' <summary>The text parsed as DataType; DBNull when empty or not parsable.</summary>
        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                If TryParse(Text, v) Then Return v
                Return DBNull.Value
            End Get
            Set(value As Object)
                Text = FormatValue(value)
            End Set
        End Property

        Private Function TryParse(s As String, ByRef result As Object) As Boolean
            If _dataType Is GetType(String) Then
                result = If(s, "")
                Return True
            End If
            result = DBNull.Value
            s = If(s, "").Trim()
            If s.Length = 0 OrElse s = _nullText Then Return True
            If _dataType Is GetType(Date) Then
                Dim d As Date
                If Not Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return False
                result = d
                Return True
            End If
            If IsNumberType Then
                Dim n As Decimal
                If Not Decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, n) Then Return False
                Try
                    result = Convert.ChangeType(n, _dataType, CultureInfo.CurrentCulture)
                Catch ex As OverflowException
                    Return False
                End Try
                Return True
            End If
            Try
                result = Convert.ChangeType(s, _dataType, CultureInfo.CurrentCulture)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Friend Function FormatValue(value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return _nullText
            If TypeOf value Is Date Then
                Dim d As Date = CDate(value)
                Select Case FormatType
                    Case FormatTypeEnum.ShortDate, FormatTypeEnum.ShortDateCurrentCulture : Return d.ToString("d")
                    Case FormatTypeEnum.ShortDateLongTime : Return d.ToString("G")
                    Case FormatTypeEnum.DateFull : Return d.ToString("D")
                    Case Else : Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("d"), d.ToString("G"))
                End Select
            End If
            If TypeOf value Is IFormattable AndAlso Not TypeOf value Is String Then
                Select Case FormatType
                    Case FormatTypeEnum.StandardNumber : Return CType(value, IFormattable).ToString("N", CultureInfo.CurrentCulture)
                    Case FormatTypeEnum.Integer : Return Convert.ToDecimal(value).ToString("0", CultureInfo.CurrentCulture)
                End Select
            End If
            Return CStr(value)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse Me.ReadOnly OrElse Not IsNumberType Then Return
            If e.KeyCode = Keys.Decimal AndAlso (NumericInputKeys And NumericInputKeyFlags.Decimal) <> 0 Then
                SelectedText = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                e.SuppressKeyPress = True
            End If
        End Sub

        ''' <summary>Number fields accept only digits, separators and signs.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Not IsNumberType OrElse Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) Then Return
            Dim nf As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Dim s As String = e.KeyChar.ToString()
            If s = nf.NegativeSign OrElse s = nf.PositiveSign OrElse s = nf.NumberGroupSeparator OrElse s = nf.NumberDecimalSeparator OrElse s = " " Then Return
            e.Handled = True
        End Sub

        ''' <summary>Rejects text that does not parse or lies outside every interval, keeping the focus here.</summary>
        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            MyBase.OnValidating(e)
            If e.Cancel Then Return
            Dim v As Object = Nothing
            Dim ok As Boolean = TryParse(Text, v)
            If ok AndAlso Not TypeOf v Is DBNull AndAlso _postValidation.Intervals.Count > 0 Then
                ok = False
                For Each iv As ValueInterval In _postValidation.Intervals
                    Try
                        If iv.Contains(v) Then ok = True : Exit For
                    Catch ex As Exception
                    End Try
                Next
            End If
            If Not ok Then
                MessageBox.Show(If(String.IsNullOrEmpty(_postValidation.ErrorMessage), "Invalid value.", _postValidation.ErrorMessage),
                                Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            ElseIf Not TypeOf v Is DBNull AndAlso _dataType IsNot GetType(String) Then
                Dim shown As String = FormatValue(v)
                If shown <> Text Then Text = shown
            End If
        End Sub
    End Class

    ''' <summary>C1TextBox with an optional drop-down button at its right edge.</summary>
    Public Class C1DropDownControl
        Inherits C1TextBox

        Private ReadOnly _button As New DropButton()
        Private _visibleButtons As DropDownControlButtonFlags = DropDownControlButtonFlags.DropDown

        Private Class DropButton
            Inherits Control
            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
                Cursor = Cursors.Default
                Dock = DockStyle.Right
                Width = SystemInformation.VerticalScrollBarWidth
            End Sub
            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                ControlPaint.DrawComboButton(e.Graphics, ClientRectangle, If(Enabled, ButtonState.Normal, ButtonState.Inactive))
            End Sub
        End Class

        Public Sub New()
            AddHandler _button.Click, Sub(s, e) If Enabled AndAlso Not [ReadOnly] Then OnDropDown()
            Controls.Add(_button)
            UpdateButton()
        End Sub

        Public Property VisibleButtons As DropDownControlButtonFlags
            Get
                Return _visibleButtons
            End Get
            Set(value As DropDownControlButtonFlags)
                _visibleButtons = value
                UpdateButton()
            End Set
        End Property

        Private Sub UpdateButton()
            _button.Visible = (_visibleButtons And DropDownControlButtonFlags.DropDown) <> 0 AndAlso HasDropDown
        End Sub

        Protected Overridable ReadOnly Property HasDropDown As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overridable Sub OnDropDown()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            _button.Invalidate()
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If _button.Visible AndAlso Not [ReadOnly] AndAlso (e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down)) Then
                OnDropDown()
                e.Handled = True
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>Date field: Value is a Date (DBNull when empty) chosen by typing or from a drop-down calendar.</summary>
    Public Class C1DateEdit
        Inherits C1DropDownControl

        Private ReadOnly _calendar As New DropDownCalendar()
        Private _popup As ToolStripDropDown
        Private _monthCalendar As MonthCalendar

        Public Sub New()
            DataType = GetType(Date)
            FormatType = FormatTypeEnum.ShortDate
        End Sub

        Public ReadOnly Property Calendar As DropDownCalendar
            Get
                Return _calendar
            End Get
        End Property

        Protected Overrides ReadOnly Property HasDropDown As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>Shows the calendar (built once, with Today and Clear buttons when they have a text) under the field.</summary>
        Protected Overrides Sub OnDropDown()
            If _popup Is Nothing Then
                _popup = New ToolStripDropDown()
                _popup.Padding = Padding.Empty
                _monthCalendar = New MonthCalendar()
                _monthCalendar.MaxSelectionCount = 1
                AddHandler _monthCalendar.DateSelected, Sub(s, e) Pick(e.Start.Date)
                Dim panel As New Panel()
                panel.Font = Font
                panel.Controls.Add(_monthCalendar)
                ' the calendar sizes itself to its font, so it is measured after the font is set
                Dim w As Integer = _monthCalendar.Width, h As Integer = _monthCalendar.Height
                panel.Size = New Size(w, h)
                Dim texts() As String = {_calendar.TodayText, _calendar.ClearText}
                For i As Integer = 0 To 1
                    If String.IsNullOrEmpty(texts(i)) Then Continue For
                    Dim b As New Button()
                    b.Text = texts(i)
                    b.SetBounds(If(i = 0, 2, w \ 2 + 1), h + 2, w \ 2 - 3, b.PreferredSize.Height)
                    If i = 0 Then
                        AddHandler b.Click, Sub(s, e) Pick(If(_calendar.TodayDate > Date.MinValue, _calendar.TodayDate, Date.Today))
                    Else
                        AddHandler b.Click, Sub(s, e) Pick(DBNull.Value)
                    End If
                    panel.Controls.Add(b)
                    panel.Size = New Size(w, b.Bottom + 2)
                Next
                Dim host As New ToolStripControlHost(panel)
                host.Margin = Padding.Empty
                host.Padding = Padding.Empty
                host.AutoSize = False
                host.ControlAlign = ContentAlignment.TopLeft
                host.Font = Font
                host.Size = panel.Size
                _popup.Items.Add(host)
            End If
            If _calendar.TodayDate > Date.MinValue Then _monthCalendar.TodayDate = _calendar.TodayDate
            Dim current As Object = Value
            If TypeOf current Is Date Then _monthCalendar.SetDate(CDate(current))
            _popup.Show(Me, New Point(0, Height))
            _monthCalendar.Focus()
        End Sub

        Private Sub Pick(value As Object)
            Me.Value = value
            _popup.Close()
            Focus()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _popup IsNot Nothing Then _popup.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>Number field: Value is a number of DataType (Decimal by default), DBNull when empty.</summary>
    Public Class C1NumericEdit
        Inherits C1DropDownControl

        Private ReadOnly _calculator As New DropDownCalculator()

        Public Sub New()
            DataType = GetType(Decimal)
            ' With no visible buttons, and HasDropDown left False, no drop-down calculator opens
            ' in this stub. The library's numeric edit offers a calculator drop-down, so
            ' Calculator settings have no effect here.
            VisibleButtons = DropDownControlButtonFlags.None
        End Sub

        Public ReadOnly Property Calculator As DropDownCalculator
            Get
                Return _calculator
            End Get
        End Property
    End Class

    Public Class C1Label
        Inherits Label
        Implements ISupportInitialize

        ''' <summary>
        ''' Only stored in this stub; Text is never detached from anything.
        ''' </summary>
        Public Property TextDetached As Boolean
        Public Property VisualStyle As VisualStyle = VisualStyle.Custom
        Public Property VisualStyleBaseStyle As VisualStyle = VisualStyle.Custom

        ''' <summary>
        ''' Empty in this stub, as in C1TextBox, so nothing is deferred during designer
        ''' initialization.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1Button
        Inherits Button
        Implements ISupportInitialize

        ''' <summary>
        ''' Only stored in this stub; the button keeps the standard look whatever the style.
        ''' </summary>
        Public Property VisualStyle As VisualStyle = VisualStyle.Custom
        Public Property VisualStyleBaseStyle As VisualStyle = VisualStyle.Custom

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
