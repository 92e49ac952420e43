' Designer-generated form class that calls InitializeComponent on construction, holds fields for
' totals, paging and row positions, and releases its component container when disposed.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class ReportForm3
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Private _detailTitleLabel As Label
    Private _detailSubtitleLabel As Label
    Private _summaryRateLabel As Label
    Private _statusToolSeparator As ToolStripSeparator

    Dim _isConfirmed As Boolean = False
    Dim _accumulatedTotal As Double = 0
    Dim _runningTotal As Double = 0
    Dim _currentPage As Integer
    Dim _pageCount As Integer
    Dim _secondRow As Integer = 1
    Dim _selectedRow As Integer = 0
    Dim _currentRow As Integer = 0
    Dim _currentCode As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            ' The container is disposed only when e is True, meaning an explicit Dispose call
            ' rather than finalization; a Nothing container is skipped.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base Form is disposed even if disposing the container throws.
            MyBase.Dispose(e)
        End Try
    End Sub
End Class
