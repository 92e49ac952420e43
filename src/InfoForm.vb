''' <summary>
''' Sealed class that sets itself up by calling InitializeComponent when constructed.
''' </summary>
Public NotInheritable Class InfoForm

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
