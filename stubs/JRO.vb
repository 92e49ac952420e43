' Stand-in for the Jet Replication Objects COM library (JRO), whose interop type JetEngine
' CompactRepairForm imports (Imports JRO) to compact Access databases. That COM library does not
' exist here, and there is no COM: CompactDatabase always throws, so the compact fails in the
' calling code's own error handler (its message box).
Namespace JRO

    Public Class JetEngine

        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Throw New NotSupportedException("The Jet Replication Objects COM library (JRO.JetEngine) is not available.")
        End Sub

    End Class

End Namespace
