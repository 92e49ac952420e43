' Small stand-in for the ComponentOne Sizer control library, which is not available here.
' Written from the callers in src/: only C1SizerLight with SetAutoResize and ResizeFonts. It is a
' Component that remembers the design-time bounds (and font sizes) of every control on a form and
' scales them with the form's client size whenever the form is resized.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1Sizer

    Public Class C1SizerLight
        Inherits Component
        Implements ISupportInitialize

        Private Class Snapshot
            Public ClientSize As Size
            Public Bounds As New Dictionary(Of Control, Rectangle)
            Public FontSizes As New Dictionary(Of Control, Single)
        End Class

        Private ReadOnly _forms As New Dictionary(Of Control, Snapshot)
        Private _initializing As Boolean

        ''' <summary>When True, fonts are scaled too (by the smaller of the two ratios).</summary>
        Public Property ResizeFonts As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            Me.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        ''' <summary>The designer calls this after the form's controls were added: take the snapshots now.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            For Each f As Control In New List(Of Control)(_forms.Keys)
                If _forms(f) Is Nothing Then _forms(f) = TakeSnapshot(f)
            Next
        End Sub

        Public Sub SetAutoResize(form As Control, value As Boolean)
            If form Is Nothing Then Return
            If value Then
                If _forms.ContainsKey(form) Then Return
                _forms(form) = If(_initializing, Nothing, TakeSnapshot(form))
                AddHandler form.Resize, AddressOf FormResize
            ElseIf _forms.ContainsKey(form) Then
                _forms.Remove(form)
                RemoveHandler form.Resize, AddressOf FormResize
            End If
        End Sub

        Private Function TakeSnapshot(form As Control) As Snapshot
            Dim s As New Snapshot()
            s.ClientSize = form.ClientSize
            Record(form, s)
            Return s
        End Function

        Private Sub Record(parent As Control, s As Snapshot)
            For Each c As Control In parent.Controls
                s.Bounds(c) = c.Bounds
                s.FontSizes(c) = c.Font.SizeInPoints
                If IsContainer(c) Then Record(c, s)
            Next
        End Sub

        ''' <summary>Only plain containers are entered; composite controls lay out their own parts.</summary>
        Private Shared Function IsContainer(c As Control) As Boolean
            Return TypeOf c Is Panel OrElse TypeOf c Is GroupBox OrElse TypeOf c Is TabControl OrElse TypeOf c Is TabPage OrElse
                   TypeOf c Is SplitContainer OrElse TypeOf c Is UserControl
        End Function

        Private Sub FormResize(sender As Object, e As EventArgs)
            Dim form As Control = CType(sender, Control)
            If Not _forms.ContainsKey(form) Then Return
            Dim s As Snapshot = _forms(form)
            If s Is Nothing Then
                _forms(form) = TakeSnapshot(form)
                Return
            End If
            If form.ClientSize.Width <= 0 OrElse form.ClientSize.Height <= 0 OrElse s.ClientSize.Width <= 0 OrElse s.ClientSize.Height <= 0 Then Return
            If TypeOf form Is Form AndAlso CType(form, Form).WindowState = FormWindowState.Minimized Then Return
            Dim fx As Double = form.ClientSize.Width / s.ClientSize.Width
            Dim fy As Double = form.ClientSize.Height / s.ClientSize.Height
            form.SuspendLayout()
            Try
                For Each kv As KeyValuePair(Of Control, Rectangle) In s.Bounds
                    Dim c As Control = kv.Key
                    If c.IsDisposed OrElse c.Parent Is Nothing Then Continue For
                    If c.Dock = DockStyle.None AndAlso Not TypeOf c Is TabPage AndAlso Not TypeOf c.Parent Is SplitContainer Then
                        Dim b As Rectangle = kv.Value
                        c.SetBounds(CInt(b.X * fx), CInt(b.Y * fy), CInt(b.Width * fx), CInt(b.Height * fy))
                    End If
                    If ResizeFonts Then
                        Dim size As Single = CSng(s.FontSizes(c) * Math.Min(fx, fy))
                        If size >= 1 AndAlso Math.Abs(c.Font.SizeInPoints - size) > 0.1 Then
                            c.Font = New Font(c.Font.FontFamily, size, c.Font.Style, GraphicsUnit.Point)
                        End If
                    End If
                Next
            Finally
                form.ResumeLayout()
            End Try
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each f As Control In _forms.Keys
                    RemoveHandler f.Resize, AddressOf FormResize
                Next
                _forms.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
