Partial Public NotInheritable Class ReportForm3
    Inherits Form

    ''' <summary>
    ''' Writes every data row of C1FlexGrid1 and then of C1FlexGrid3 into a database file located by
    ''' e, with one command per row. Label3's text picks both the file suffix and the command
    ''' prefixes. Errors are caught and shown in a message box rather than rethrown, so callers
    ''' never see an exception from here.
    ''' </summary>
    Public Sub SaveGridToDatabase(ByVal e As String)
        ' Row index shared by both loops. It starts at 1 in each loop, so row 0 of a grid is never
        ' written.
        Dim linha As Integer = 0
        Dim primeiraGrade As C1.Win.C1FlexGrid.C1FlexGrid
        Dim segundaGrade As C1.Win.C1FlexGrid.C1FlexGrid
        ' Holds the database file path: export folder, user name and e, joined by the same
        ' separator resource, plus a suffix.
        Dim condicao As String = String.Empty
        Dim sql As String = String.Empty
        ' A single command object is reused for every row of both grids, so its Connection must be
        ' set before either loop runs.
        Dim comando As New OleDb.OleDbCommand
        Try


            ' This is the same Label3 test that the loops repeat for each row. When it matches,
            ' both the file suffix and the first-grid and second-grid command prefixes change
            ' together.
            If Label3.Text = StringResources.GetString(587012208) Then
                condicao = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229) & e & StringResources.GetString(587016711)
            Else
                condicao = ReportDataBridge.ExportFolder & StringResources.GetString(587020229) & ReportDataBridge.UserName & StringResources.GetString(587020229) & e & StringResources.GetString(587017051)
            End If


            ' Wraps the file path between a prefix and a suffix resource to form the connection
            ' string passed to OleDbConnection.
            sql = StringResources.GetString(587013842) & condicao & StringResources.GetString(587013998)
            Dim con1 As New OleDb.OleDbConnection(sql)
            ' If Open throws, comando.Connection is still Nothing, so the Finally block skips its
            ' Close and the catch shows the error.
            con1.Open()
            comando.Connection = con1

            ' Count > 1 means at least one row exists beyond row 0; a grid with only row 0 sends
            ' no commands.
            If C1FlexGrid1.Rows.Count > 1 Then
                primeiraGrade = C1FlexGrid1

                ' For example, Rows.Count = 4 visits rows 1, 2 and 3 and runs three commands.
                For linha = 1 To primeiraGrade.Rows.Count - 1
                    If Label3.Text = StringResources.GetString(587012208) Then
                        ' Builds one command per row. Column 2 goes in unchanged after the prefix.
                        ' Columns 3 to 14 follow in order, then column 1 last, each passed through
                        ' the same Replace of one resource string by another and joined by a
                        ' shared separator, with a closing resource at the end. Changing the
                        ' column order here changes which value lands in which position of the
                        ' command.
                        comando.CommandText = StringResources.GetString(587025287) & primeiraGrade(linha, 2) & StringResources.GetString(587009973) & Replace(primeiraGrade(linha, 3), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 4), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 5), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 6), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 7), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 8), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 9), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 10), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 11), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 12), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 13), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 14), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 1), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944)

                    Else
                        ' Same column order and Replace as the matching branch, but with a
                        ' different prefix resource. The second grid's non-matching branch uses
                        ' this same prefix too.
                        comando.CommandText = StringResources.GetString(587024616) & primeiraGrade(linha, 2) & StringResources.GetString(587009973) & Replace(primeiraGrade(linha, 3), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 4), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 5), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 6), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 7), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 8), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 9), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 10), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 11), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 12), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 13), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 14), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(primeiraGrade(linha, 1), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944)
                    End If
                    ' Runs each row's command as soon as it is built. If a row fails, the rows
                    ' before it have already run, the rest of this grid is skipped and the second
                    ' grid is not processed.
                    comando.ExecuteNonQuery()

                Next
                ' Only clears the local reference; the grid control and its rows are untouched.
                primeiraGrade = Nothing

            End If

            ' Checked independently of the first grid, so this grid is written even when
            ' C1FlexGrid1 has no data rows.
            If C1FlexGrid3.Rows.Count > 1 Then
                segundaGrade = C1FlexGrid3

                For linha = 1 To segundaGrade.Rows.Count - 1
                    ' In the matching case this grid uses its own prefix resource, unlike the
                    ' first grid. Otherwise both grids share one prefix.
                    If Label3.Text = StringResources.GetString(587012208) Then
                        ' Column layout and Replace handling mirror the first grid exactly: column
                        ' 2 raw, columns 3 to 14, then column 1.
                        comando.CommandText = StringResources.GetString(587024712) & segundaGrade(linha, 2) & StringResources.GetString(587009973) & Replace(segundaGrade(linha, 3), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 4), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 5), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 6), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 7), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 8), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 9), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 10), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 11), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 12), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 13), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 14), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 1), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944)

                    Else
                        comando.CommandText = StringResources.GetString(587024616) & segundaGrade(linha, 2) & StringResources.GetString(587009973) & Replace(segundaGrade(linha, 3), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 4), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 5), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 6), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 7), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 8), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 9), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 10), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 11), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 12), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 13), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 14), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009935) & Replace(segundaGrade(linha, 1), StringResources.GetString(587009983), StringResources.GetString(587009927)) & StringResources.GetString(587009944)
                    End If

                    ' Uses the connection opened before the first loop; no new connection is made
                    ' for this grid.
                    comando.ExecuteNonQuery()

                Next
                segundaGrade = Nothing

            End If
            ' The Finally block closes the same connection again, and a second Close on an already
            ' closed OleDbConnection has no effect.
            con1.Close()
            ' These UI updates run only after both grids finish without an exception, so a visible
            ' footer and a status of e mean the whole save completed.
            FooterLabel.Visible = True
            StatusLabel.Text = e
            ' Success message, reached only when every row command succeeded.
            MessageBox.Show(StringResources.GetString(587024809), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            ' Any failure in opening, building or executing commands ends here. Only its message
            ' text is shown, with the same Information icon used on success.
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Finally
            ' Runs on both success and failure. It closes the connection whenever one was attached
            ' to the command, including after a failure partway through a loop.
            If comando.Connection IsNot Nothing Then comando.Connection.Close()
        End Try
    End Sub


End Class
