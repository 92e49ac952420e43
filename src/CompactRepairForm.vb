' Checks and repairs company, operation and import records, then compacts three Access database
' files, all from one synchronous button handler. Each phase has its own Try, so a failure shows
' its message and the run moves to the next phase. Phase two opens its own OLEDB connection, cnn,
' to the file at ReportFooter, and reuses one command object, comando, which phase three uses
' again; cnn is closed in phase three's Finally, before that same file is compacted. The
' maintenance blocks copy each file to an export folder, compact it into a history copy, and swap
' the compacted copy in place of the live file.
Imports System.Data.OleDb
Imports JRO

''' <summary>
''' Form whose StepOne to StepFive labels show progress; each text change is followed by Refresh
''' because the work blocks the UI thread and the form would not repaint otherwise.
''' </summary>
Public Class CompactRepairForm

    ''' <summary>
    ''' Phases run in a fixed order: penalty check, operation check, import check, extraordinary
    ''' records, then compaction. Later phases depend on state left by earlier ones, such as
    ''' comando's connection and cnn being closed.
    ''' </summary>
    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click

        Dim idpregunta As Long = 0
        Dim idEmpresa As Long = 0
        Dim nivel As Integer = 0
        Dim dt As OleDbDataReader = Nothing
        Dim pena As Double = 0R
        Dim PenaE As Double = 0R
        Dim penaM As Double = 0R
        Dim rutay As String = String.Empty
        ' q is used twice: as the highest movement id in phase two and as the loop counter in the
        ' extraordinary-records loop.
        Dim q As Long

        Dim comando As New OleDbCommand
        Dim dr As OleDbDataReader = Nothing
        Dim cnn As OleDbConnection = Nothing

        Me.Cursor = Cursors.WaitCursor

        ' All step labels are hidden first, so a second run starts from a clean display before
        ' step one is shown again.
        StepOneLabel.Visible = False
        StepTwoLabel.Visible = False
        StepThreeLabel.Visible = False
        StepFourLabel.Visible = False

        StepOneLabel.Visible = True

        StepOneLabel.Text = "Reparando recursos del sistema..."

        StepOneLabel.Refresh()

        Try

            ' The loop bound is one less than the next sequence number: a next value of 11 checks
            ' ids 1 to 10. A next value of 1 gives 0 and the loop does not run. Ids with no row
            ' are skipped by the HasRows test.
            idpregunta = DatabaseHelpers.GetNextSequenceNumber() - 1

            For idEmpresa = 1 To idpregunta

                dt = DataAccess.ActiveConnection.QueryReader("SELECT * FROM empresa WHERE idempresa = " & idEmpresa & "")

                If dt.HasRows Then

                    dt.Read()

                    pena = 0R
                    PenaE = 0R

                    ' A DBNull field becomes 0, so a company missing one value is compared as if
                    ' that value were zero.
                    pena = IIf(IsDBNull(dt("EjercicioPenaFinanciera")), 0, dt("EjercicioPenaFinanciera"))
                    PenaE = IIf(IsDBNull(dt("penaFinanciera")), 0, dt("penaFinanciera"))

                    ' Both values are compared as strings formatted to two decimals. For example,
                    ' 10.004 and 10.001 both give "10.00" and count as equal.
                    If Format(pena, "#,##0.00") <> Format(PenaE, "#,##0.00") Then

                        MessageBox.Show("La información de la empresa con id " & idEmpresa & " contiene inconsistencias y fue reparada.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                End If

                ' The shared connection is closed after every id, whether or not a row was found.
                DataAccess.ActiveConnection.CloseConnection()

            Next

            ' Sleep blocks the UI thread, so the form does not respond during the pause; the later
            ' sleeps behave the same way.
            Threading.Thread.Sleep(1000)

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            ' Runs on error too, after the catch shows the message.
            DataAccess.ActiveConnection.CloseConnection()

        End Try

        StepTwoLabel.Visible = True
        StepTwoLabel.Text = "Reparando información de la operación..."
        StepTwoLabel.Refresh()

        Try

            ' This connection is independent of DataAccess.ActiveConnection. It stays open through
            ' phase three so comando can query Empresa there.
            Dim cadenaConexion As String = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & ReportDataBridge.ReportFooter & ";"
            cnn = New OleDb.OleDbConnection(cadenaConexion)
            cnn.Open()

            comando.Connection = cnn

            ' The year comes from DataSourceName and the range spans 1 January to 31 December of
            ' that year. Dates are written as yyyy/MM/dd between # marks, as Jet date literals
            ' require.
            Dim dfechaInicio As Date = CDate("01/01/" & ReportDataBridge.DataSourceName & "")
            Dim dfechafin As Date = CDate("31/12/" & ReportDataBridge.DataSourceName & "")

            comando.CommandText = "SELECT * FROM OPERACION WHERE fechaoperacion BETWEEN #" & Format(dfechaInicio, "yyyy/MM/dd") & "# AND #" & Format(dfechafin, "yyyy/MM/dd") & "# and aplico='SI' ORDER BY idoperacion"

            dr = comando.ExecuteReader

            If dr.HasRows Then

                Do While dr.Read

                    ' A QueryLong result of -1 is treated as "no inventory movement for this
                    ' operation", which leads to the repair prompt.
                    If DataAccess.ActiveConnection.QueryLong("SELECT idMovimiento FROM movimientoinventario WHERE idoperacion = " & CStr(CDbl(dr("IdOperacion"))) & "") = -1 Then

                        ' The prompt labels the operation "Compra" only when idtipooperacion
                        ' equals "Compra"; any other type is shown as "Venta". Answering Yes marks
                        ' the operation aplico = 'NO'.
                        If MessageBox.Show("¿Existe un error con la siguiente operación?" & Chr(10) & CStr(IIf(CStr(dr("idtipooperacion")) = "Compra", Chr(10) & "Compra" & Chr(10), "Venta" & Chr(10))) & " Importacion Nro." & CStr(CLng(dr("numeroImportacion"))) & Chr(10) & "Desc. " & DatabaseHelpers.GetStringFromQuery(CStr(dr("descripcion"))) & Chr(10) & "Fecha Op." & CStr(CDate(dr("fechaoperacion"))) & Chr(10) & "¿Procede a reparar automáticamente esta operación?", ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                            ' A result of 0 from RunNonQuery is treated as failure.
                            If DataAccess.QueryGateway.RunNonQuery("UPDATE operacion SET aplico = 'NO' where idoperacion = " & CStr(CLng(dr("idoperacion"))) & "", "") = 0 Then

                                MessageBox.Show("No es posible reparar la operación debido a un falla en el sistema.", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

                            End If

                        End If

                    Else

                        ' The operation has movements, so the largest movement id is stored. For
                        ' example, movements 40 and 42 give spMVInsert = 42, and aplico is set
                        ' back to 'SI'.
                        q = DataAccess.ActiveConnection.QueryLong("SELECT MAX(idMovimiento) FROM movimientoinventario WHERE idoperacion = " & CStr(CDbl(dr("IdOperacion"))) & "")

                        DataAccess.ActiveConnection.RunNonQuery("UPDATE operacion SET aplico = 'SI', spMVInsert = " & CStr(q) & " where idoperacion = " & CStr(CDbl(dr("IdOperacion"))) & "", "")

                    End If

                Loop

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            ' The reader is closed here so that comando can call ExecuteReader again in phase
            ' three on the same connection.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then
                dr.Close()
            End If

        End Try

        Try
            ' Import rows are read through the shared connection, while comando still uses cnn
            ' from phase two.
            dt = DataAccess.ActiveConnection.QueryReader("SELECT * FROM IMPORTACION")

            If dt.HasRows Then

                Do While dt.Read

                    ' Five characters are taken starting at the second one and converted
                    ' implicitly to Integer. For example, "X00005abc" gives "00005", which becomes
                    ' 5. A shorter or non-numeric description throws, which ends this phase
                    ' through the Catch.
                    nivel = CStr(dt("descripcion")).Substring(1, 5)

                    ' Only levels 3 to 7 are checked against Empresa.
                    If nivel > 2 And nivel < 8 Then

                        ' The Empresa lookup uses the import row's IdOperacion value as the
                        ' company id. The error names the import's codigo when no company matches.
                        comando.CommandText = "SELECT plantilla, IdEmpresa FROM Empresa WHERE idEmpresa = " & CStr(CLng(dt("IdOperacion"))) & ""

                        dr = comando.ExecuteReader

                        If Not dr.HasRows Then

                            MessageBox.Show("¡Existe un error grave con la empresa!. " & Chr(10) & CStr(dt("codigo")) & "" & Chr(10), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                        dr.Close()

                    End If

                Loop

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally

            ' This Finally closes the import reader, the shared connection and cnn. cnn is
            ' therefore closed even if phase two failed after opening it.
            If dt IsNot Nothing AndAlso Not dt.IsClosed Then dt.Close()
            DataAccess.ActiveConnection.CloseConnection()

            If cnn IsNot Nothing AndAlso cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If

        End Try

        StepThreeLabel.Visible = True
        StepThreeLabel.Text = "Corrección terminada"
        StepThreeLabel.Refresh()

        ' The same bound as phase one is taken again from the sequence number.
        Dim Lastop As Long = DatabaseHelpers.GetNextSequenceNumber() - 1

        For q = 1 To Lastop
            penaM = 0R

            ' The query filters on idoperacion = q, so penaM is either q (a row exists) or 0 (no
            ' row). For example, q = 7 with a row stores spMVInsert = 7.
            dt = DataAccess.ActiveConnection.QueryReader("SELECT * FROM extraordinarios where idoperacion = " & q & "")

            If dt.HasRows Then

                dt.Read()

                penaM = CDbl(dt("IdOperacion"))

            End If

            ' The reader and connection are closed on every pass, before the update runs.
            dt.Close()
            DataAccess.ActiveConnection.CloseConnection()

            If penaM <> 0R Then

                DataAccess.ActiveConnection.RunNonQuery("UPDATE operacion SET aplico = 'SI', spMVInsert = " & CStr(penaM) & " where idoperacion = " & CStr(q) & "", "")

            End If


        Next

        System.Threading.Thread.Sleep(1000)

        '''''''''''''''''''''''''''''''Mantenimiento base de datos'''''''''''''''''''''''''''''''''''''''''''


        Dim Cui As Guid
        Dim Compact As JetEngine

        Try
            StepFourLabel.Visible = True
            StepFourLabel.Text = "Mantenimiento de la base de datos..."
            StepFourLabel.Refresh()

            ' Each maintenance block follows the same order. It removes the old export copy,
            ' copies the live file to Exportar, clears the Historial target, compacts into it,
            ' deletes the live file, copies the compacted file back and removes the Historial
            ' copy. File.Copy is called without overwrite, so the existing targets must be deleted
            ' first.
            If System.IO.File.Exists("" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Exportar\Conta" & ReportDataBridge.DataSourceName & ".mdb") Then

                System.IO.File.Delete("" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Exportar\Conta" & ReportDataBridge.DataSourceName & ".mdb")

            End If

            System.Threading.Thread.Sleep(2000)

            Me.Refresh()

            ' The live file lives at ReportTitle; its Exportar copy keeps the data as it was
            ' before compaction.
            Dim spath As String = "" & ReportDataBridge.ReportTitle & ""

            System.IO.File.Copy(spath, "" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Exportar\Conta" & ReportDataBridge.DataSourceName & ".mdb")

            rutay = "" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Historial\copy-Conta" & ReportDataBridge.DataSourceName & ".mdb"

            If System.IO.File.Exists(rutay) Then

                System.IO.File.Delete(rutay)

            End If

            System.Threading.Thread.Sleep(3000)
            Me.Refresh()

            ' The class id is resolved to a COM type, and an instance of it is cast to the JRO
            ' JetEngine interface; each block repeats this.
            Cui = New Guid("{DE88C160-FF2C-11D1-BB6F-00C04FAE22DA}")

            Compact = CType(Activator.CreateInstance(System.Runtime.InteropServices.Marshal.GetTypeFromCLSID(Cui)), JetEngine)

            ' The source and destination are both given as Jet OLEDB connection strings: the live
            ' file is compacted into the Historial copy.
            Compact.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & ReportDataBridge.ReportTitle & ";", "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & rutay & ";")

            ' The live file is deleted only after compaction returns. If the copy back then fails,
            ' the compacted data stays at rutay and the Exportar copy keeps the old data.
            System.IO.File.Delete(ReportDataBridge.ReportTitle)
            System.Threading.Thread.Sleep(2000)

            StepFourLabel.Text = "Reparando base de datos..."
            StepFourLabel.Refresh()


            System.IO.File.Copy(rutay, ReportDataBridge.ReportTitle)

            System.Threading.Thread.Sleep(1000)

            System.IO.File.Delete(rutay)

        Catch emergente As Exception

            MessageBox.Show(emergente.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        ''''''''''''''''''''''Miniropa'''''''''''''''''''''''''''''''''''''''''

        Try

            ' This block repeats the same sequence for the file at CompanyName, using fixed
            ' Miniropa names.
            If System.IO.File.Exists("" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Exportar\Miniropa.mdb") Then

                System.IO.File.Delete("" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Exportar\Miniropa.mdb")

            End If

            System.Threading.Thread.Sleep(2000)

            Me.Refresh()

            Dim spath As String = "" & ReportDataBridge.CompanyName & ""

            System.IO.File.Copy(spath, "" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Exportar\Miniropa.mdb")

            rutay = "" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Historial\copy-Miniropa.mdb"

            If System.IO.File.Exists(rutay) Then

                System.IO.File.Delete(rutay)

            End If

            System.Threading.Thread.Sleep(3000)
            Me.Refresh()

            Cui = New Guid("{DE88C160-FF2C-11D1-BB6F-00C04FAE22DA}")

            Compact = CType(Activator.CreateInstance(System.Runtime.InteropServices.Marshal.GetTypeFromCLSID(Cui)), JetEngine)

            Compact.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & ReportDataBridge.CompanyName & ";", "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & rutay & ";")

            System.IO.File.Delete(ReportDataBridge.CompanyName)
            System.Threading.Thread.Sleep(2000)

            StepFourLabel.Text = "Reparando información..."
            StepFourLabel.Refresh()


            System.IO.File.Copy(rutay, ReportDataBridge.CompanyName)

            System.Threading.Thread.Sleep(1000)

            System.IO.File.Delete(rutay)

        Catch emergente As Exception

            MessageBox.Show(emergente.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try


        Try

            ' This block repeats the sequence for the file at ReportFooter, the same file cnn
            ' connected to; cnn was already closed in phase three's Finally.
            If System.IO.File.Exists("" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Exportar\Reportes.mdb") Then

                System.IO.File.Delete("" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Exportar\Reportes.mdb")

            End If

            System.Threading.Thread.Sleep(2000)

            Me.Refresh()

            Dim spath As String = "" & ReportDataBridge.ReportFooter & ""

            System.IO.File.Copy(spath, "" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Exportar\Reportes.mdb")

            rutay = "" & ReportDataBridge.ExportFolder & "\" & ReportDataBridge.UserName & "\Historial\copy-Reportes.mdb"

            If System.IO.File.Exists(rutay) Then

                System.IO.File.Delete(rutay)

            End If

            System.Threading.Thread.Sleep(3000)
            Me.Refresh()

            Cui = New Guid("{DE88C160-FF2C-11D1-BB6F-00C04FAE22DA}")

            Compact = CType(Activator.CreateInstance(System.Runtime.InteropServices.Marshal.GetTypeFromCLSID(Cui)), JetEngine)

            Compact.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & ReportDataBridge.ReportFooter & ";", "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Data Source=" & rutay & ";")

            System.IO.File.Delete(ReportDataBridge.ReportFooter)
            System.Threading.Thread.Sleep(2000)
            ' StepFiveLabel is shown only by this block.
            StepFiveLabel.Visible = True
            StepFiveLabel.Text = "Reparando archivo de definiciones de reportes..."
            StepFiveLabel.Refresh()


            System.IO.File.Copy(rutay, ReportDataBridge.ReportFooter)

            System.Threading.Thread.Sleep(1000)

            System.IO.File.Delete(rutay)

            ' The final label text is set only when this third block finishes without an
            ' exception.
            StepFourLabel.Text = "Base de datos reparada"

        Catch emergente As Exception

            MessageBox.Show(emergente.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

        Try

            ' cnn is closed again if still open, then the completion message is shown and the
            ' cursor is reset.
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If

            MessageBox.Show("Base de datos reparada", ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Cursor = Cursors.Default

        Catch emergente As Exception

            MessageBox.Show(emergente.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Closes the form without running any repair.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Nothing happens at load; work starts only from StartButton.
    ''' </summary>
    Private Sub SistM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Opens the compiled help file at the topic id "soporte".
    ''' </summary>
    Private Sub btnAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAyuda.Click
        Help.ShowHelp(Me, "PContaCasa.chm", HelpNavigator.TopicId, "soporte")
    End Sub

End Class
