''' <summary>
''' Edits one numbered movement whose lines sit in the FlexEdit grid. The grid columns are 0 label,
''' 1 description, 2 and 3 the two amounts, 4 the code, and 5 and 6 scratch columns filled during
''' save. Loading, by number or with the navigation buttons, goes through the two GetOffSetRoW
''' overloads and recomputes the running balance into pcaubclas. The entry controls above the grid
''' (C1Combo1, pcacomb, pcvalor, Totlal) append a row or overwrite a picked one, steered by flags
''' that several handlers share. SaveRecord either applies that entry or, once the balance is zero,
''' merges rows by code, can spread a typed quantity through FillPTTFlex, and inserts one database
''' line per remaining row.
''' </summary>
Public NotInheritable Class PaymentAllocationForm

    ''' <summary>
    ''' Index of the grid row that the next Save overwrites while StartedItemEdit is True.
    ''' FillFlexTovede is the only place that sets it to a data row, and every reset puts it back to
    ''' 0.
    ''' </summary>
    Private FlexRowEdit As Integer = 0
    ''' <summary>
    ''' True after a grid row was double-clicked into the entry controls; SaveRecord then overwrites
    ''' row FlexRowEdit instead of appending a new row.
    ''' </summary>
    Private StartedItemEdit As Boolean = False
    ''' <summary>
    ''' Marks the grid as changed by an append, an overwrite or a row removal. SaveRecord offers to
    ''' write the whole movement only when this is True and the balance is zero. While it is False,
    ''' Save can only take the date-only update path.
    ''' </summary>
    Private AddingRowsActive As Boolean = False
    ''' <summary>
    ''' Lets Save append the entry even when the balance is already zero. btnUndo sets it and a
    ''' successful append clears it.
    ''' </summary>
    Private EditingRowsActive As Boolean = False
    ''' <summary>
    ''' Set by any change to pcrdate's text. With no grid changes and no item chosen, Save then
    ''' offers to update only the date of record pcaiva.
    ''' </summary>
    Private ItemUnTagged As Boolean = False
    ''' <summary>
    ''' Quantity the user types in SaveRecord for the single allocation row. It is passed to
    ''' FillPTTFlex and written in the column-2 allocation insert.
    ''' </summary>
    Private tmpdgvrsizew As Single = 0
    ''' <summary>
    ''' Unit amount, computed as the allocation row's amount divided by tmpdgvrsizew; for example,
    ''' 150 over a quantity of 3 gives 50. It is written with each FillPTTFlex insert and with the
    ''' column-2 allocation insert.
    ''' </summary>
    Private tmpdgvrsizeh As Single = 0
    ''' <summary>
    ''' Status that FillPTTFlex leaves for SaveRecord. It is reset to one resource text at the start
    ''' of each call and replaced with another only in the Catch, and SaveRecord compares it with
    ''' that second text to stop.
    ''' </summary>
    Private msgInformation As String = String.Empty
    ''' <summary>
    ''' Sum, over every portion FillPTTFlex takes, of that record's value column times the quantity
    ''' taken. It is zeroed at each call and later written as the amount of the column-3 allocation
    ''' line.
    ''' </summary>
    Private TotalRestoValor As Double = 0

    ''' <summary>
    ''' Refills pcacomb from dbpcacla, giving each entry the code and designation joined by ';'.
    ''' navigateN later reads these two parts back as columns 0 and 1 with GetItemText.
    ''' </summary>
    Public Sub comboRepFillF() 'Popular pcacomb
        Dim drrepF As OleDb.OleDbDataReader
        Try
            With pcacomb
                .ClearItems()
                drrepF = DataAccess.Connection.QueryReader("SELECT pcaccodigo, pcacdesig From dbpcacla ")
                ' An empty table leaves the list cleared and shows no message.
                If drrepF.HasRows Then
                    While drrepF.Read
                        .AddItem(CStr(drrepF("pcaccodigo")) + ";" + CStr(drrepF("pcacdesig")))
                    End While
                End If
            End With
        Catch exp As Exception
            ' A query failure leaves pcacomb empty and reports the error text without rethrowing.
            MessageBox.Show(exp.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The shared connection is closed whether or not the read succeeded.
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Spreads CCMAlunar over the records returned for code PTTsigla, in reader order. For each
    ''' record it takes the smaller of what that record still has and what is still needed, inserts
    ''' one line for that portion, and adds its value to TotalRestoValor. For example, a request of
    ''' 10 against records with 4, 0 and 8 left takes 4, skips the second, then takes 6 and stops.
    ''' </summary>
    Public Sub FillPTTFlex(ByVal CCMAlunar As Single, ByVal PTTsigla As String, ByVal nMov As Long)
        Dim drPttReader As OleDb.OleDbDataReader
        ' AllocatedQty starts at the default 0 and only grows by each TakenQty, so CCMAlunar -
        ' AllocatedQty is always what is still needed.
        Dim AllocatedQty As Single
        Dim cnn As OleDb.OleDbConnection
        Dim TakenQty As Single
        Dim RemainingQty As Single
        Dim cmd As OleDb.OleDbCommand
        Dim UsedQty As Single
        Dim joinString As String = String.Empty

        cmd = New OleDb.OleDbCommand
        drPttReader = Nothing
        cnn = Nothing
        ' Only the Catch below replaces this starting status, so SaveRecord can tell a failed run
        ' from a finished one.
        msgInformation = StringResources.GetString(587009758)
        TotalRestoValor = 0

        Try
            ' Opens a connection of its own, separate from DataAccess, and keeps this reader open
            ' across the QueryGateway query and insert made for every record in the loop.
            joinString = StringResources.GetString(587013842) + ReportDataBridge.ReportFooter + StringResources.GetString(587013998)
            cnn = New OleDb.OleDbConnection(joinString)
            cnn.Open()
            cmd.Connection = cnn
            cmd.CommandText = StringResources.GetString(587009709) + PTTsigla + StringResources.GetString(587009898)
            drPttReader = cmd.ExecuteReader
            While drPttReader.Read
                ' Quantity already used from this record, looked up by the record id read from the
                ' current row.
                UsedQty = DataAccess.QueryGateway.QueryFloat(StringResources.GetString(587013208) + PTTsigla + StringResources.GetString(587009857) +
                    CStr(CLng(drPttReader(StringResources.GetString(587012724)))) + String.Empty)
                ' QueryFloat's -1 result is treated as nothing used yet, so the whole stored
                ' quantity counts as remaining.
                If UsedQty = -1 Then
                    UsedQty = 0
                End If
                ' Remaining amount is the record's stored quantity minus what is already used; for
                ' example, 12 stored with 4 used leaves 8.
                RemainingQty = CSng(drPttReader(StringResources.GetString(587009827))) - UsedQty
                ' Records with nothing left are skipped without touching AllocatedQty or writing
                ' anything.
                If RemainingQty > 0 Then
                    ' When the record can cover everything still needed, only that need is taken,
                    ' which finishes the request. Otherwise the whole remainder is taken and the
                    ' loop moves on to the next record.
                    If RemainingQty >= CCMAlunar - AllocatedQty Then
                        TakenQty = CCMAlunar - AllocatedQty
                        AllocatedQty += TakenQty
                    Else
                        TakenQty = RemainingQty
                        AllocatedQty += RemainingQty
                    End If
                    ' Inserts one portion: the movement date, PTTsigla, the quantity taken, the
                    ' unit amount from tmpdgvrsizeh, movement nMov and the record id. Each number
                    ' goes through the same CStr and Replace pair this form uses for every numeric
                    ' value it writes.
                    DataAccess.QueryGateway.RunNonQuery(StringResources.GetString(587009842) +
                        Format(pcrdate.Value, StringResources.GetString(587010004)) +
                        StringResources.GetString(587009957) + PTTsigla +
                        StringResources.GetString(587009973) +
                        Replace(CStr(TakenQty), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                        StringResources.GetString(587009935) +
                        Replace(CStr(tmpdgvrsizeh), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                        StringResources.GetString(587009935) + CStr(nMov) +
                        StringResources.GetString(587009935) + CStr(CLng(drPttReader(StringResources.GetString(587012724)))) +
                        StringResources.GetString(587009944), String.Empty)
                    ' For example, taking 4 from a record whose value column is 2.5 adds 10 to
                    ' TotalRestoValor.
                    TotalRestoValor += CDbl(drPttReader(StringResources.GetString(587009120))) * TakenQty
                    ' The loop stops on exact equality with the request. If the records run out
                    ' first, the loop ends with less than CCMAlunar allocated and shows no
                    ' message.
                    If AllocatedQty = CCMAlunar Then
                        Exit While
                    End If
                End If
            End While
        Catch ex As Exception
            ' Portions inserted before the error are not undone here. The caller only sees the
            ' failure status and the message.
            msgInformation = StringResources.GetString(587009136)
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            ' The reader is closed before its connection, and each close is guarded because either
            ' may still be Nothing if the failure came early.
            If drPttReader IsNot Nothing AndAlso Not drPttReader.IsClosed Then drPttReader.Close()
            If cnn IsNot Nothing Then cnn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first data row whose code in column 4 starts with the given resource character
    ''' and whose characters 1–5 read as a number from 3 to 7, or 0 if there is none. For example,
    ''' digits "00004" pass and "00008" do not. SaveRecord calls it after sorting, because the sort
    ''' moves rows and the index found before sorting no longer points at the same row.
    ''' </summary>
    Public Function FindAllocationRow() As Integer
        Dim RowFound As Integer = 0
        Dim kr As Integer
        With FlexEdit
            For kr = 1 To .Rows.Count - 1
                ' AndAlso means the numeric part is parsed only for codes whose first character
                ' already matches.
                If CStr(.Item(kr, 4)).Substring(0, 1) = StringResources.GetString(587010891) AndAlso
                    (CLng(CStr(.Item(kr, 4)).Substring(1, 5)) > 2 And CLng(CStr(.Item(kr, 4)).Substring(1, 5)) < 8) Then
                    RowFound = kr
                    Exit For
                End If
            Next
        End With
        Return RowFound
    End Function

    ''' <summary>
    ''' Clears only the entry controls and the pending overwrite after a row was added or replaced;
    ''' the grid, date and record number stay.
    ''' </summary>
    Public Sub ResetItensFields()
        C1Combo1.SelectedIndex = -1
        pcacomb.Text = String.Empty
        pcvalor.Value = 0
        Totlal.Value = 0
        FlexRowEdit = 0
        StartedItemEdit = False
    End Sub

    ''' <summary>
    ''' Runs on every change to pcaiva. With an empty number it treats the form as a new record, so
    ''' the balance, date and all data rows are cleared. With a number it only zeroes the balance
    ''' value and leaves the grid for GetOffSetRoW to refill. Either way every entry control and
    ''' edit flag is reset.
    ''' </summary>
    Public Sub ClearItemFieldsSP()
        pcasubclas.Text = String.Empty
        If pcaiva.Text = String.Empty Then
            pcaubclas.Text = "0"
            pcrdate.Value = Nothing
            ' Setting Rows.Count to 1 keeps only row 0, the header, which is why every loop over
            ' data starts at row 1.
            FlexEdit.Rows.Count = 1
        Else
            pcaubclas.Value = 0
        End If

        C1Combo1.SelectedIndex = -1
        pcacomb.Text = String.Empty
        pcvalor.Value = 0
        Totlal.Value = 0
        FlexRowEdit = 0
        StartedItemEdit = False
        AddingRowsActive = False
        ItemUnTagged = False
        EditingRowsActive = False
    End Sub

    ''' <summary>
    ''' Fills C1Combo1 from one query as 'column0;column1' items, inserting heading entries the
    ''' first time each of seven group keys appears. Group 1 gets a single heading, and the other
    ''' groups get the shared separator entry and then their own heading. Rows with any other group
    ''' key are skipped. Headings appear where a group is first met, so the list reads as grouped
    ''' only if the query returns rows in group order.
    ''' </summary>
    Public Sub ShowItemDesignations()
        Dim drItems As OleDb.OleDbDataReader = Nothing
        Dim GroupKey As String
        Dim HeaderStyle As C1.Win.C1List.Style
        Dim Group1Added As Boolean = False
        Dim Group2Added As Boolean = False
        Dim Group3Added As Boolean = False
        Dim Group4Added As Boolean = False
        Dim Group5Added As Boolean = False
        Dim Group6Added As Boolean = False
        Dim Group7Added As Boolean = False

        HeaderStyle = New C1.Win.C1List.Style
        Try
            ' A query with no rows leaves the earlier list untouched, because ClearItems runs only
            ' when rows exist.
            drItems = DataAccess.Connection.QueryReader(StringResources.GetString(587023949))
            If drItems.HasRows Then
                With C1Combo1
                    .ClearItems()
                    .Styles.Add(HeaderStyle)
                    HeaderStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                    HeaderStyle.ForeColor = Color.YellowGreen
                    While drItems.Read
                        ' The group key decides which heading is inserted. The item itself is
                        ' added the same way in every branch, with the same two fields.
                        GroupKey = CStr(drItems(StringResources.GetString(587010788)))
                        If GroupKey = StringResources.GetString(587008628) Then
                            If Not Group1Added Then
                                .AddItem(StringResources.GetString(587057946))
                                Group1Added = True
                                ' Column 1 of each item holds the same field that GetOffSetRoW
                                ' stores in grid column 4, which is how FillFlexTovede maps a grid
                                ' row back to its list entry.
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            Else
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            End If
                        ElseIf GroupKey = StringResources.GetString(587010800) Then
                            If Not Group2Added Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587010808))
                                Group2Added = True
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            Else
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            End If
                        ElseIf GroupKey = StringResources.GetString(587010781) Then
                            If Not Group3Added Then
                                .AddItem(StringResources.GetString(587010725))
                                ' Points the list at the separator just added so that the
                                ' following AddCellStyle applies HeaderStyle to that entry, which
                                ' is done only for group 3.
                                .Row = .ListCount - 1
                                .AddCellStyle(CType(1, C1.Win.C1List.CellStyleFlag), HeaderStyle)
                                .AddItem(StringResources.GetString(587010733))
                                Group3Added = True
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            Else
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            End If
                        ElseIf GroupKey = StringResources.GetString(587010695) Then
                            If Not Group4Added Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587010703))
                                Group4Added = True
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            Else
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            End If
                        ElseIf GroupKey = StringResources.GetString(587010920) Then
                            If Not Group5Added Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587010928))
                                Group5Added = True
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            Else
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            End If
                        ElseIf GroupKey = StringResources.GetString(587010891) Then
                            If Not Group6Added Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587010899))
                                Group6Added = True
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            Else
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            End If
                        ElseIf GroupKey = StringResources.GetString(587010867) Then
                            If Not Group7Added Then
                                .AddItem(StringResources.GetString(587010725))
                                .AddItem(StringResources.GetString(587010875))
                                Group7Added = True
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            Else
                                .AddItem(CStr(drItems(StringResources.GetString(587012208))) + ";" + CStr(drItems(StringResources.GetString(587013685))))
                            End If
                        End If
                    End While
                End With
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataAccess.Connection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Sums column 2 minus column 3 over all data rows and writes the result to pcaubclas with two
    ''' decimals. For example, rows (100, 0), (0, 60) and (0, 40) give 0.00. SaveRecord treats zero
    ''' as balanced, and the pcvalor and Totlal focus handlers use the sign to prefill the missing
    ''' amount.
    ''' </summary>
    Public Sub CalcSumTotalLine()
        Dim TotalCalc As Double = 0
        Dim kr As Integer = 0
        With FlexEdit
            For kr = 1 To .Rows.Count - 1
                TotalCalc = TotalCalc + CDbl(.Item(kr, 2)) - CDbl(.Item(kr, 3))
            Next
            pcaubclas.Text = Format(TotalCalc, "0.00")
        End With
    End Sub

    ''' <summary>
    ''' Navigation over the record numbers in MyOffSet's column co, by reader order: 1 is first, 2
    ''' previous, 3 next, 4 last. The chosen number is then loaded through the Integer overload. For
    ''' example, with 5, 8 and 12 and 8 current, previous gives 5 and next gives 12. With 12
    ''' current, next finds nothing larger and reloads 12.
    ''' </summary>
    Public Sub GetOffSetRoW(ByVal ind As Byte)
        Dim org As Integer
        Dim DR_cIos As OleDb.OleDbDataReader = Nothing
        org = 0

        Try
            ' Previous and next need a current number to compare against; first and last do not.
            If (ind = 2 Or ind = 3) And pcaiva.Text = String.Empty Then Exit Sub

            If pcaiva.Text <> String.Empty Then
                pcaiva.Value = CInt(pcaiva.Text)
            End If

            DR_cIos = DataAccess.ActiveConnection.QueryReader("Select * From MyOffSet")
            If DR_cIos.HasRows Then
                Select Case (ind)
                    Case 1
                        DR_cIos.Read()
                        org = CInt(DR_cIos("co"))
                    Case 2
                        While DR_cIos.Read()
                            ' The number read just before the current one is kept. If the current
                            ' number is the first, org stays 0 and nothing loads. If it is absent,
                            ' the last number read is kept.
                            If CInt(DR_cIos("co")) = CInt(pcaiva.Text) Then Exit While
                            org = CInt(DR_cIos("co"))
                        End While
                    Case 3
                        While DR_cIos.Read()
                            org = CInt(DR_cIos("co"))
                            ' The loop stops on the first number greater than the current one. If
                            ' there is none, org is left at the last number read.
                            If (org > CInt(pcaiva.Text)) Then Exit While
                        End While
                    Case 4
                        While DR_cIos.Read()
                            org = CInt(DR_cIos("co"))
                        End While
                End Select
            End If

            ' The connection is closed before the Integer overload runs its own query on the same
            ' ActiveConnection.
            DataAccess.ActiveConnection.CloseConnection()

            If org > 0 Then
                pcaiva.Value = org
                ' org is an Integer, so this call binds to the loading overload and not back to
                ' this Byte one.
                GetOffSetRoW(org)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataAccess.ActiveConnection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Loads record co into the grid. Data rows are cleared first, and each returned line is
    ''' appended with its cells joined by the form's separator in column order label, description,
    ''' column-2 amount, column-3 amount, code. The date and notes come from the first line only. A
    ''' record with no lines leaves the grid empty and the previous date and notes unchanged.
    ''' </summary>
    Public Sub GetOffSetRoW(ByVal co As Integer)
        Dim DR_cIos As OleDb.OleDbDataReader = Nothing
        Dim UseOnesFlexGrid As C1.Win.C1FlexGrid.C1FlexGrid
        Dim EditCol As Integer = 0
        Try
            UseOnesFlexGrid = Me.FlexEdit
            UseOnesFlexGrid.Rows.Count = 1
            DR_cIos = DataAccess.ActiveConnection.QueryReader(StringResources.GetString(587071201) + CStr(co) + StringResources.GetString(587036180))

            If DR_cIos.HasRows Then
                While DR_cIos.Read
                    EditCol = EditCol + 1
                    If EditCol = 1 Then
                        pcrdate.Text = CStr(CDate(DR_cIos(StringResources.GetString(587009655))))
                        If Not IsDBNull(DR_cIos(StringResources.GetString(587010083))) Then
                            pcnotas.Text = CStr(DR_cIos(StringResources.GetString(587010083)))
                        End If
                    End If
                    ' Column 0 shows text that DatabaseHelpers.GetStringFromQuery gives for the
                    ' code, and column 4 keeps the raw code used for matching and inserts.
                    UseOnesFlexGrid.AddItem(DatabaseHelpers.GetStringFromQuery(CStr(DR_cIos(StringResources.GetString(587013685)))) +
                        StringResources.GetString(587013637) + CStr(DR_cIos(StringResources.GetString(587013645))) +
                        StringResources.GetString(587013637) + CStr(CDbl(DR_cIos(StringResources.GetString(587007039)))) +
                        StringResources.GetString(587013637) + CStr(CDbl(DR_cIos(StringResources.GetString(587006986)))) +
                        StringResources.GetString(587013637) + CStr(DR_cIos(StringResources.GetString(587013685))))
                End While
            End If

            CalcSumTotalLine()
            ' Moves the selection to the header row so no data row is selected after loading.
            UseOnesFlexGrid.Row = 0

            ' These resets come after pcrdate.Text was set above, so the ItemUnTagged flag that
            ' this raised is cleared and a freshly loaded record counts as unchanged.
            ItemUnTagged = False
            AddingRowsActive = False
            StartedItemEdit = False
            EditingRowsActive = False
            UseOnesFlexGrid = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            DataAccess.ActiveConnection.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Sizes the grid columns as shares of the grid width: 32% for column 0, 14% each for columns 2
    ''' and 3, and the rest for column 1. For example, a width of 1000 gives 320, 140, 140 and 396.
    ''' Column 1 also gives up the scroll bar width when the rows no longer fit. The entry controls
    ''' and their labels are then lined up over the matching columns with 1-pixel gaps.
    ''' </summary>
    Public Sub PCatFlexfillSizer()
        Dim tmpFlexSizeCol As Single = 0
        Dim UseOnesFlexGrid As C1.Win.C1FlexGrid.C1FlexGrid = Me.FlexEdit

        tmpFlexSizeCol = CSng(UseOnesFlexGrid.Width / 100)

        UseOnesFlexGrid.Cols(0).Width = CInt(32 * tmpFlexSizeCol)
        UseOnesFlexGrid.Cols(2).Width = CInt(14 * tmpFlexSizeCol)
        UseOnesFlexGrid.Cols(3).Width = CInt(14 * tmpFlexSizeCol)

        ' The rows are estimated as row count times the header row height, so a vertical scroll
        ' bar is assumed once that reaches the grid height.
        If (UseOnesFlexGrid.Rows.Count * UseOnesFlexGrid.Rows(0).Height) < UseOnesFlexGrid.Height Then
            UseOnesFlexGrid.Cols(1).Width = UseOnesFlexGrid.Width - UseOnesFlexGrid.Cols(0).Width - UseOnesFlexGrid.Cols(2).Width - UseOnesFlexGrid.Cols(3).Width - 4
        Else
            UseOnesFlexGrid.Cols(1).Width = UseOnesFlexGrid.Width - UseOnesFlexGrid.Cols(0).Width - UseOnesFlexGrid.Cols(2).Width - UseOnesFlexGrid.Cols(3).Width - 4 - SystemInformation.VerticalScrollBarWidth
        End If

        ' C1Combo1 matches column 0, pcacomb column 1, pcvalor column 2 and Totlal column 3, so
        ' each entry sits above the cell it fills.
        C1Combo1.Width = UseOnesFlexGrid.Cols(0).Width
        pcacomb.Width = UseOnesFlexGrid.Cols(1).Width
        pcvalor.Width = UseOnesFlexGrid.Cols(2).Width
        Totlal.Width = UseOnesFlexGrid.Cols(3).Width

        pcacomb.Left = C1Combo1.Left + C1Combo1.Width + 1
        pcvalor.Left = pcacomb.Left + pcacomb.Width + 1
        Totlal.Left = pcvalor.Left + pcvalor.Width + 1
        lb7.Left = pcacomb.Left
        C1Label2.Left = pcvalor.Left
        C1Label16.Left = Totlal.Left
        C1Combo1.DefColWidth = C1Combo1.Width
        C1Combo1.ColumnWidth = C1Combo1.Width

        UseOnesFlexGrid = Nothing
    End Sub

    ''' <summary>
    ''' Clears the flag that the Load handler sets.
    ''' </summary>
    Private Sub c1Form_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ReportDataBridge.IsArchiveEnabled = False
    End Sub

    ''' <summary>
    ''' Size is stored only in the Normal state, so maximized or minimized dimensions never
    ''' overwrite the saved ones.
    ''' </summary>
    Private Sub c1Form_formClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        With Me
            If .WindowState = FormWindowState.Normal Then
                SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587071175), .Width.ToString)
                SaveSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587071196), .Height.ToString)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the captions, restores the saved size, fills both lists and limits pcrdate to a date
    ''' range. The range's two ends are built from resource texts plus
    ''' ReportDataBridge.DataSourceName and parsed with CDate, so text that does not parse as a date
    ''' raises an error during Load.
    ''' </summary>
    Private Sub c1Form_formLoaded(sender As Object, e As EventArgs) Handles Me.Load

        pcdesig.Text = StringResources.GetString(587071153)
        pcadesig.Text = StringResources.GetString(587009655)
        pcaclas.Text = StringResources.GetString(587007243)
        pcasuserpc.Text = StringResources.GetString(587030292)
        pcadate.Text = StringResources.GetString(587010083)
        pcaubclas.Text = "0"

        ' A missing setting comes back as the empty default, and the designer size is then kept.
        If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587071175), String.Empty) <> String.Empty Then
            Me.Width = CInt(GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587071175), String.Empty))
        End If

        If GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587071196), String.Empty) <> String.Empty Then
            Me.Height = CInt(GetSetting(StringResources.GetString(587009148), StringResources.GetString(587009100), StringResources.GetString(587071196), String.Empty))
        End If

        ShowItemDesignations()

        Dim phfrom As Object = CDate(StringResources.GetString(587009087) + ReportDataBridge.DataSourceName + String.Empty)
        Dim phto As Object = CDate(StringResources.GetString(587009034) + ReportDataBridge.DataSourceName + String.Empty)

        pcacomb.DefColWidth = pcacomb.Width
        pcacomb.ColumnWidth = pcacomb.Width
        comboRepFillF()

        ' The two True arguments make both ends of the range valid dates for pcrdate.
        Me.pcrdate.PostValidation.Intervals.Add(New C1.Win.C1Input.ValueInterval(phfrom, phto, True, True))
        ReportDataBridge.IsArchiveEnabled = True

    End Sub

    Private Sub C1Fcancel(sender As Object, e As EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On double-click, finds the list entry whose column 1 equals the row's code and copies that
    ''' row into the entry controls. It then marks the row for overwrite, clearing EditingRowsActive
    ''' so the next Save replaces this row instead of appending. The search starts at entry 1, and
    ''' if no entry matches nothing changes. Any error is ignored.
    ''' </summary>
    Private Sub FillFlexTovede(sender As Object, e As EventArgs) Handles FlexEdit.DoubleClick
        Dim k As Integer = 0
        Try
            For k = 1 To C1Combo1.ListCount - 1
                If CStr(FlexEdit(FlexEdit.Row, 4)) = C1Combo1.GetItemText(k, 1) Then
                    C1Combo1.SelectedIndex = k
                    pcacomb.Text = CStr(FlexEdit(FlexEdit.Row, 1))
                    pcvalor.Text = CStr(FlexEdit(FlexEdit.Row, 2))
                    Totlal.Text = CStr(FlexEdit(FlexEdit.Row, 3))
                    FlexRowEdit = FlexEdit.Row
                    StartedItemEdit = True
                    EditingRowsActive = False
                    Exit For
                End If
            Next
        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Re-lays the columns and entry controls each time the grid size changes.
    ''' </summary>
    Private Sub pcatticoderFlex(sender As Object, e As EventArgs) Handles FlexEdit.SizeChanged
        PCatFlexfillSizer()
    End Sub

    ''' <summary>
    ''' btnAdd closes the form just like ButCancel.
    ''' </summary>
    Private Sub closeQPca(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter loads the typed number through the Integer overload, giving the same result as
    ''' navigating to it.
    ''' </summary>
    Public Sub searchDetail(ByVal sender As Object, ByVal e As KeyEventArgs) Handles pcaiva.KeyDown
        If pcaiva.Text <> String.Empty AndAlso e.KeyCode = Keys.Enter Then
            GetOffSetRoW(CInt(pcaiva.Text))
        End If
    End Sub

    ''' <summary>
    ''' Any edit of the number clears the entry state, and clears the grid when the number becomes
    ''' empty, before Enter or navigation loads anything.
    ''' </summary>
    Private Sub pcaivaTextChanged(sender As Object, e As EventArgs) Handles pcaiva.TextChanged
        ClearItemFieldsSP()
    End Sub

    Private Sub NavigateFirst(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' CByte selects the navigation overload; a plain 1 would bind to the Integer overload and
        ' load record number 1.
        GetOffSetRoW(CByte(1))
    End Sub

    Private Sub NavigatePrevious(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        GetOffSetRoW(CByte(2))
    End Sub

    Private Sub NavigateNext(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        GetOffSetRoW(CByte(3))
    End Sub

    Private Sub NavigateLast(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        GetOffSetRoW(CByte(4))
    End Sub

    ''' <summary>
    ''' Enter moves focus on through the entry order: list, description, pcvalor, Totlal, Save.
    ''' </summary>
    Private Sub comboKeyNext(sender As Object, e As KeyEventArgs) Handles C1Combo1.KeyDown
        If e.KeyCode = Keys.Enter Then
            pcacomb.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Entries whose column 1 is empty, such as headings, leave pcasubclas as it was. Otherwise it
    ''' shows DatabaseHelpers.GetValueDifference for the code, formatted with a resource pattern.
    ''' </summary>
    Private Sub ausubclas(sender As Object, e As EventArgs) Handles C1Combo1.RowChange
        If C1Combo1.GetItemText(C1Combo1.SelectedIndex, 1) <> String.Empty Then
            pcasubclas.Text = Format(DatabaseHelpers.GetValueDifference(C1Combo1.GetItemText(C1Combo1.SelectedIndex, 1)), StringResources.GetString(587024236))
        End If
    End Sub

    ''' <summary>
    ''' btnDeleteRecord runs the double-click handler, so it loads the selected row into the entry
    ''' controls for overwriting.
    ''' </summary>
    Private Sub actionupdateItem(sender As Object, e As EventArgs) Handles btnDeleteRecord.Click
        FillFlexTovede(sender, e)
    End Sub

    ''' <summary>
    ''' Drops any pending overwrite and lets the next Save append the entry even when the balance is
    ''' zero.
    ''' </summary>
    Private Sub ResetItensFieldsFormPerc(sender As Object, e As EventArgs) Handles btnUndo.Click
        StartedItemEdit = False
        EditingRowsActive = True
    End Sub

    ''' <summary>
    ''' Save runs the first path whose condition holds. It checks the key file, loads a typed but
    ''' unloaded number, overwrites a picked row, or appends the entry while the balance is not zero
    ''' or appending was enabled. If the grid is unchanged it can do a date-only update, if it is
    ''' changed and balanced it writes the whole movement, and if it is changed but not balanced it
    ''' shows a message. Every entry path ends with Exit Sub.
    ''' </summary>
    Private Sub SaveRecord(ByVal sender As Object, ByVal e As EventArgs) Handles ButSave.Click
        Dim UseOnesFlexGrid As C1.Win.C1FlexGrid.C1FlexGrid
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim LineNumber As Integer
        Dim MovementId As Long
        Dim AllocRow As Integer
        Dim RowSum As Double
        Dim Direction As String
        Dim RowCredit As Double
        Dim LicenceReader As IO.BinaryReader
        Dim LicenceStream As IO.FileStream
        Dim MachineKey As String
        Dim AllocFound As Boolean
        Dim DebitValue As Double
        Dim CreditValue As Double
        Dim FoundRow As Integer = 0

        LineNumber = 0
        MovementId = 0
        AllocFound = False
        Direction = String.Empty
        AllocRow = 0
        RowCredit = 0
        Dim AvailableBalance As Single = 0
        DebitValue = 0
        CreditValue = 0
        RowSum = 0

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The key file must exist and be non-empty, otherwise a message is shown and nothing
            ' else runs. It is decrypted to a second file using
            ' DatabaseHelpers.ReadVersionFromFile, and the decrypted copy is deleted after
            ' reading.
            If IO.File.Exists(String.Empty + ReportDataBridge.ExportFolder + StringResources.GetString(587045281)) Then
                If FileLen(String.Empty + ReportDataBridge.ExportFolder + StringResources.GetString(587045281)) > 0 Then
                    CryptoFiles.DecryptFile(String.Empty + ReportDataBridge.ExportFolder + StringResources.GetString(587045281),
                        String.Empty + ReportDataBridge.ExportFolder + StringResources.GetString(587045301),
                        DatabaseHelpers.ReadVersionFromFile())
                    LicenceStream = New IO.FileStream(String.Empty + ReportDataBridge.ExportFolder + StringResources.GetString(587045301), IO.FileMode.Open, IO.FileAccess.Read)
                    LicenceReader = New IO.BinaryReader(LicenceStream)
                    ' BinaryReader.ReadString reads length-prefixed strings, so the first two are
                    ' skipped and the third is compared with MachineIdentity.BuildMachineId.
                    LicenceReader.ReadString()
                    LicenceReader.ReadString()
                    MachineKey = LicenceReader.ReadString()
                    LicenceReader.Dispose()
                    LicenceStream.Dispose()
                    IO.File.Delete(String.Empty + ReportDataBridge.ExportFolder + StringResources.GetString(587045301))
                    If MachineKey <> MachineIdentity.BuildMachineId() Then
                        ' On a mismatch the key file is deleted and End stops the whole
                        ' application at once.
                        IO.File.Delete(String.Empty + ReportDataBridge.ExportFolder + StringResources.GetString(587045281))
                        End
                    End If
                Else
                    MessageBox.Show(StringResources.GetString(587071166), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                MessageBox.Show(StringResources.GetString(587071166), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A number that was typed but not yet loaded (no date, no rows, no list choice) is
            ' loaded first, and Save then carries on with the freshly loaded state.
            If pcrdate.Text = String.Empty And FlexEdit.Rows.Count = 1 And C1Combo1.SelectedIndex = -1 AndAlso pcaiva.Text <> String.Empty Then
                GetOffSetRoW(CInt(pcaiva.Text))
            End If

            ' Overwrite path: requires a list entry with a code, a description, and a nonzero
            ' amount on at least one side.
            If StartedItemEdit Then
                If C1Combo1.GetItemText(C1Combo1.SelectedIndex, 1) = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587018165), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    C1Combo1.Focus()
                    Exit Sub
                End If
                If pcacomb.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587071307), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    pcacomb.Focus()
                    Exit Sub
                End If
                ' The row is rejected only when both amounts are zero; both sides may be nonzero.
                If CDbl(pcvalor.Text) = 0 And CDbl(Totlal.Text) = 0 Then
                    MessageBox.Show(StringResources.GetString(587071277), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    pcvalor.Focus()
                    Exit Sub
                End If
                With FlexEdit
                    ' Row FlexRowEdit gets the same five columns, in the same order, that an
                    ' append writes.
                    .Item(FlexRowEdit, 0) = C1Combo1.GetItemText(C1Combo1.SelectedIndex, 0)
                    .Item(FlexRowEdit, 4) = C1Combo1.GetItemText(C1Combo1.SelectedIndex, 1)
                    .Item(FlexRowEdit, 1) = pcacomb.Text
                    .Item(FlexRowEdit, 2) = pcvalor.Text
                    .Item(FlexRowEdit, 3) = Totlal.Text
                End With
                CalcSumTotalLine()
                ResetItensFields()
                StartedItemEdit = False
                AddingRowsActive = True
                Exit Sub
            End If

            ' Append path: needs a list entry with a code, and either a nonzero balance or
            ' EditingRowsActive. An entry chosen while the grid already balances is not appended
            ' and falls through to the saving branch.
            If Not (C1Combo1.GetItemText(C1Combo1.SelectedIndex, 1) = String.Empty) And (EditingRowsActive Or Not (CDbl(pcaubclas.Text) = 0)) Then
                If pcacomb.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587071307), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    pcacomb.Focus()
                    Exit Sub
                End If
                If CDbl(pcvalor.Text) = 0 And CDbl(Totlal.Text) = 0 Then
                    MessageBox.Show(StringResources.GetString(587071277), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    pcvalor.Focus()
                    Exit Sub
                End If
                ' Cells are joined with the same separator and column order as GetOffSetRoW, so
                ' loaded and typed rows look alike.
                FlexEdit.AddItem(C1Combo1.GetItemText(C1Combo1.SelectedIndex, 0) +
                    StringResources.GetString(587013637) + pcacomb.Text +
                    StringResources.GetString(587013637) + pcvalor.Text +
                    StringResources.GetString(587013637) + Totlal.Text +
                    StringResources.GetString(587013637) + C1Combo1.GetItemText(C1Combo1.SelectedIndex, 1))
                CalcSumTotalLine()
                ResetItensFields()
                EditingRowsActive = False
                AddingRowsActive = True
                Exit Sub
            End If

            ' When nothing was added, overwritten or removed, Save can only offer the date-only
            ' update. That needs a date change (ItemUnTagged) and no list entry chosen.
            If Not AddingRowsActive Then
                If ItemUnTagged And C1Combo1.GetItemText(C1Combo1.SelectedIndex, 1) = String.Empty Then
                    If MessageBox.Show(StringResources.GetString(587071464), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' Updates the date of record pcaiva; a -1 result from RunNonQuery shows a
                        ' message.
                        If DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587071442) +
                            Format(pcrdate.Value, StringResources.GetString(587010004)) +
                            StringResources.GetString(587071411) + pcaiva.Text + String.Empty, String.Empty) = -1 Then
                            MessageBox.Show(StringResources.GetString(587071366), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                End If
            ElseIf CDbl(pcaubclas.Text) = 0 Then
                ' An empty grid is ignored silently, and a missing date stops with a message
                ' before anything is written.
                If FlexEdit.Rows.Count = 1 Then Exit Sub
                If pcrdate.Text = String.Empty Then
                    MessageBox.Show(StringResources.GetString(587009047), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    pcrdate.Focus()
                    Exit Sub
                End If
                ' The question differs for a new record (empty number) and an existing one;
                ' answering No leaves everything as it is.
                If MessageBox.Show(CStr(IIf(pcaiva.Text = String.Empty, StringResources.GetString(587070570), StringResources.GetString(587070542))), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' For an existing number, a -1 result from EnsureUniqueRecord stops with a
                    ' message before any insert.
                    If pcaiva.Text <> String.Empty AndAlso DatabaseHelpers.EnsureUniqueRecord(CLng(pcaiva.Text)) = -1 Then
                        MessageBox.Show(StringResources.GetString(587070512), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    UseOnesFlexGrid = FlexEdit
                    If pcaiva.Text = String.Empty Then
                        ' A new record takes the next sequence number before its lines are
                        ' written.
                        pcaiva.Value = DatabaseHelpers.GetNextSequenceNumber()
                    End If

                    ' Counts allocation rows using the same code test as FindAllocationRow. A
                    ' positive column 2 sets one direction, otherwise a positive column 3 sets the
                    ' other. A row with neither shows a message but still counts and leaves
                    ' Direction empty. More than one allocation row stops the save.
                    j = 0
                    For i = 1 To UseOnesFlexGrid.Rows.Count - 1
                        If CStr(UseOnesFlexGrid(i, 4)).Substring(0, 1) = StringResources.GetString(587010891) AndAlso
                            (CLng(CStr(UseOnesFlexGrid(i, 4)).Substring(1, 5)) > 2 And CLng(CStr(UseOnesFlexGrid(i, 4)).Substring(1, 5)) < 8) Then
                            AllocFound = True
                            FoundRow = i
                            If CDbl(UseOnesFlexGrid(i, 2)) > 0 Then
                                Direction = StringResources.GetString(587009389)
                            ElseIf CDbl(UseOnesFlexGrid(i, 3)) > 0 Then
                                Direction = StringResources.GetString(587009402)
                            Else
                                MessageBox.Show(StringResources.GetString(587009350), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            j = j + 1
                        End If
                    Next

                    If j > 1 Then
                        MessageBox.Show(StringResources.GetString(587009337), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    If j = 1 Then
                        Try
                            ' Asks for the quantity. Empty or non-numeric input makes CSng throw,
                            ' and the Catch below shows the same message as a zero quantity and
                            ' stops.
                            tmpdgvrsizew = CSng(InputBox(StringResources.GetString(587009498) +
                                CStr(IIf(Direction = StringResources.GetString(587009389), StringResources.GetString(587009429), StringResources.GetString(587008613))) +
                                String.Empty, StringResources.GetString(587008628), String.Empty))
                            If tmpdgvrsizew = 0 Then
                                MessageBox.Show(StringResources.GetString(587008636), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            If Direction = StringResources.GetString(587009389) Then
                                ' Unit amount is the allocation row's amount divided by the
                                ' quantity; for example, 150 and 3 give 50.
                                tmpdgvrsizeh = CSng(UseOnesFlexGrid(FoundRow, 2)) / tmpdgvrsizew
                            Else
                                tmpdgvrsizeh = CSng(UseOnesFlexGrid(FoundRow, 3)) / tmpdgvrsizew
                            End If
                        Catch ex As Exception
                            MessageBox.Show(StringResources.GetString(587008636), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End Try
                    End If

                    ' One id ties every line of this movement together, including the allocation
                    ' inserts.
                    MovementId = DatabaseHelpers.GenerateUniqueId()

                    ' Merges rows by code. The first row with a code starts from column 2, or from
                    ' minus column 3 when column 2 is zero, so a row with both amounts counts only
                    ' column 2. Each later row with the same code adds column 2 minus column 3 and
                    ' has its code emptied. A positive net goes to column 5 and anything else to
                    ' column 6. For example, (100, 0) and (0, 30) for one code give 70 and 0 on
                    ' the first row.
                    For i = 1 To UseOnesFlexGrid.Rows.Count - 1
                        If CStr(UseOnesFlexGrid(i, 4)) <> String.Empty Then
                            DebitValue = 0
                            CreditValue = 0
                            RowSum = 0
                            RowSum = CDbl(IIf(CDbl(UseOnesFlexGrid(i, 2)) = 0, CDbl(UseOnesFlexGrid(i, 3)) * -1, CDbl(UseOnesFlexGrid(i, 2))))
                            For j = i + 1 To UseOnesFlexGrid.Rows.Count - 1
                                If CStr(UseOnesFlexGrid(j, 4)) = CStr(UseOnesFlexGrid(i, 4)) Then
                                    RowSum = RowSum + CDbl(IIf(CDbl(UseOnesFlexGrid(j, 2)) = 0, 0, CDbl(UseOnesFlexGrid(j, 2)))) -
                                        CDbl(IIf(CStr(UseOnesFlexGrid(j, 3)) = String.Empty, 0, CDbl(UseOnesFlexGrid(j, 3))))
                                    ' Rows whose code is emptied here are skipped by every insert
                                    ' loop below.
                                    UseOnesFlexGrid(j, 4) = String.Empty
                                    UseOnesFlexGrid(j, 5) = StringResources.GetString(587008628)
                                    UseOnesFlexGrid(j, 6) = StringResources.GetString(587008628)
                                End If
                            Next
                            If RowSum > 0 Then
                                DebitValue = RowSum
                            Else
                                ' A net of zero ends up as 0 in both columns 5 and 6.
                                CreditValue = RowSum * -1
                            End If
                            UseOnesFlexGrid(i, 5) = CStr(DebitValue)
                            UseOnesFlexGrid(i, 6) = CStr(CreditValue)
                        End If
                    Next

                    ' Sorts rows by columns 5 to 6 in descending order, which sets the order of
                    ' the line numbers below and moves the allocation row.
                    UseOnesFlexGrid.Sort(C1.Win.C1FlexGrid.SortFlags.Descending, 5, 6)

                    If AllocFound Then
                        AllocRow = FindAllocationRow()
                        ' Column-2 direction: one allocation insert with the code, the quantity,
                        ' the unit amount and the movement id, then every coded row as an ordinary
                        ' line.
                        If Direction = StringResources.GetString(587009389) Then
                            DataAccess.QueryGateway.RunNonQuery(StringResources.GetString(587008722) +
                                Format(pcrdate.Value, StringResources.GetString(587010004)) +
                                StringResources.GetString(587008875) + CStr(UseOnesFlexGrid(AllocRow, 4)) +
                                StringResources.GetString(587009973) +
                                Replace(CStr(tmpdgvrsizew), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                StringResources.GetString(587009935) +
                                Replace(CStr(tmpdgvrsizeh), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                StringResources.GetString(587009935) + CStr(MovementId) +
                                StringResources.GetString(587009944), String.Empty)
                            For i = 1 To UseOnesFlexGrid.Rows.Count - 1
                                If CStr(UseOnesFlexGrid(i, 4)) <> String.Empty Then
                                    LineNumber = LineNumber + 1
                                    ' Line insert: movement id, record number, a line number
                                    ' counting only coded rows, date, code, description and notes
                                    ' with single quotes doubled for the SQL literal, then columns
                                    ' 5 and 6.
                                    DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(MovementId) +
                                        StringResources.GetString(587009983) + pcaiva.Text +
                                        StringResources.GetString(587009935) + CStr(LineNumber) +
                                        StringResources.GetString(587008996) + Format(pcrdate.Value, StringResources.GetString(587010004)) +
                                        StringResources.GetString(587009006) + CStr(UseOnesFlexGrid(i, 4)) +
                                        StringResources.GetString(587009017) + Replace(CStr(UseOnesFlexGrid(i, 1)), "'", "''") +
                                        StringResources.GetString(587009017) + Replace(pcnotas.Text, "'", "''") +
                                        StringResources.GetString(587009973) +
                                        Replace(CStr(UseOnesFlexGrid(i, 5)), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                        StringResources.GetString(587009935) +
                                        Replace(CStr(UseOnesFlexGrid(i, 6)), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                        StringResources.GetString(587009944), String.Empty)
                                End If
                            Next
                        Else
                            ' Column-3 direction: the code's available balance must cover the
                            ' quantity. No insert of this method has run yet, so stopping here
                            ' writes nothing.
                            AvailableBalance = DatabaseHelpers.GetBalanceDifference(CStr(UseOnesFlexGrid(AllocRow, 4)))
                            If AvailableBalance < tmpdgvrsizew Then
                                MessageBox.Show(StringResources.GetString(587008964) + CStr(tmpdgvrsizew) +
                                    StringResources.GetString(587008982) + CStr(UseOnesFlexGrid(AllocRow, 0)) +
                                    StringResources.GetString(587008929) + CStr(AvailableBalance) + String.Empty,
                                    ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            ' The row's column-3 amount is kept before FillPTTFlex runs, to
                            ' compare with the value the allocation actually took.
                            RowCredit = CDbl(UseOnesFlexGrid(AllocRow, 3))
                            FillPTTFlex(tmpdgvrsizew, CStr(UseOnesFlexGrid(AllocRow, 4)), MovementId)
                            ' A failed allocation stops the save. Portions that FillPTTFlex
                            ' already inserted are not removed here.
                            If msgInformation = StringResources.GetString(587009136) Then
                                MessageBox.Show(StringResources.GetString(587008903), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        End If

                        ' The allocation row is written with TotalRestoValor as its amount using
                        ' its own template, and every other coded row is written as usual.
                        If AllocFound And Direction = StringResources.GetString(587009402) Then
                            For i = 1 To UseOnesFlexGrid.Rows.Count - 1
                                If CStr(UseOnesFlexGrid(i, 4)) <> String.Empty Then
                                    LineNumber = LineNumber + 1
                                    If i = AllocRow Then
                                        DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(MovementId) +
                                            StringResources.GetString(587009935) + pcaiva.Text +
                                            StringResources.GetString(587009935) + CStr(LineNumber) +
                                            StringResources.GetString(587008996) + Format(pcrdate.Value, StringResources.GetString(587010004)) +
                                            StringResources.GetString(587009006) + CStr(UseOnesFlexGrid(i, 4)) +
                                            StringResources.GetString(587009017) + Replace(CStr(UseOnesFlexGrid(i, 1)), "'", "''") +
                                            StringResources.GetString(587009017) + Replace(pcnotas.Text, "'", "''") +
                                            StringResources.GetString(587008120) +
                                            Replace(CStr(TotalRestoValor), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                            StringResources.GetString(587009944), String.Empty)
                                    Else
                                        DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(MovementId) +
                                            StringResources.GetString(587009983) + pcaiva.Text +
                                            StringResources.GetString(587009935) + CStr(LineNumber) +
                                            StringResources.GetString(587008996) + Format(pcrdate.Value, StringResources.GetString(587010004)) +
                                            StringResources.GetString(587009006) + CStr(UseOnesFlexGrid(i, 4)) +
                                            StringResources.GetString(587009017) + Replace(CStr(UseOnesFlexGrid(i, 1)), "'", "''") +
                                            StringResources.GetString(587009017) + Replace(pcnotas.Text, "'", "''") +
                                            StringResources.GetString(587009973) +
                                            Replace(CStr(UseOnesFlexGrid(i, 5)), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                            StringResources.GetString(587009935) +
                                            Replace(CStr(UseOnesFlexGrid(i, 6)), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                            StringResources.GetString(587009944), String.Empty)
                                    End If
                                End If
                            Next
                            ' Any gap between the row's amount and the allocated value becomes one
                            ' extra line with the allocation row's description. For example, 200
                            ' against 180 writes 20 with the first template, and 180 against 200
                            ' writes 20 with the second. Equal values add no line.
                            If RowCredit - TotalRestoValor > 0 Then
                                LineNumber = LineNumber + 1
                                DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(MovementId) +
                                    StringResources.GetString(587009983) + pcaiva.Text +
                                    StringResources.GetString(587009935) + CStr(LineNumber) +
                                    StringResources.GetString(587008996) + Format(pcrdate.Value, StringResources.GetString(587010004)) +
                                    StringResources.GetString(587008069) + Replace(CStr(UseOnesFlexGrid(AllocRow, 1)), "'", "''") +
                                    StringResources.GetString(587009017) + Replace(pcnotas.Text, "'", "''") +
                                    StringResources.GetString(587008120) +
                                    Replace(CStr(RowCredit - TotalRestoValor), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                    StringResources.GetString(587009944), String.Empty)
                            ElseIf RowCredit - TotalRestoValor < 0 Then
                                LineNumber = LineNumber + 1
                                DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(MovementId) +
                                    StringResources.GetString(587009983) + pcaiva.Text +
                                    StringResources.GetString(587009935) + CStr(LineNumber) +
                                    StringResources.GetString(587008996) + Format(pcrdate.Value, StringResources.GetString(587010004)) +
                                    StringResources.GetString(587008032) + Replace(CStr(UseOnesFlexGrid(AllocRow, 1)), "'", "''") +
                                    StringResources.GetString(587009017) + Replace(pcnotas.Text, "'", "''") +
                                    StringResources.GetString(587009973) +
                                    Replace(CStr(TotalRestoValor - RowCredit), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                    StringResources.GetString(587008059), String.Empty)
                            End If
                        End If
                    Else
                        ' With no allocation row, every coded row is inserted as an ordinary line.
                        For i = 1 To UseOnesFlexGrid.Rows.Count - 1
                            If CStr(UseOnesFlexGrid(i, 4)) <> String.Empty Then
                                LineNumber = LineNumber + 1
                                DataAccess.ActiveConnection.RunNonQuery(StringResources.GetString(587008891) + CStr(MovementId) +
                                    StringResources.GetString(587009983) + pcaiva.Text +
                                    StringResources.GetString(587009935) + CStr(LineNumber) +
                                    StringResources.GetString(587008996) + Format(pcrdate.Value, StringResources.GetString(587010004)) +
                                    StringResources.GetString(587009006) + CStr(UseOnesFlexGrid(i, 4)) +
                                    StringResources.GetString(587009017) + Replace(CStr(UseOnesFlexGrid(i, 1)), "'", "''") +
                                    StringResources.GetString(587009017) + Replace(pcnotas.Text, "'", "''") +
                                    StringResources.GetString(587009973) +
                                    Replace(CStr(UseOnesFlexGrid(i, 5)), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                    StringResources.GetString(587009935) +
                                    Replace(CStr(UseOnesFlexGrid(i, 6)), StringResources.GetString(587009983), StringResources.GetString(587009927)) +
                                    StringResources.GetString(587009944), String.Empty)
                            End If
                        Next
                    End If

                    ' Clearing the number also clears the grid and entry state for the next
                    ' record, and the ReportForm4 grid is reloaded if it is shown.
                    pcaiva.Value = Nothing
                    ClearItemFieldsSP()
                    pcaiva.Focus()
                    If ReportDataBridge.IsGridVisible Then
                        ReportForm4.LoadGrid()
                    End If
                    UseOnesFlexGrid = Nothing
                End If
            Else
                ' Reached when rows were changed but the grid does not balance; nothing is
                ' written.
                MessageBox.Show(StringResources.GetString(587070485), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' btnTagRecord asks for confirmation for record pcaiva, and only a -1 result from
    ''' EnsureUniqueRecord is treated as failure. Any other result clears the number and removes the
    ''' matching rows from ReportForm4's grid when it is shown.
    ''' </summary>
    Private Sub DeleteRecord(sender As Object, e As EventArgs) Handles btnTagRecord.Click
        If pcaiva.Text <> String.Empty Then
            Dim k As Integer
            Dim RecordId As Integer = CInt(pcaiva.Text)
            If MessageBox.Show(StringResources.GetString(587036437) + pcaiva.Text + StringResources.GetString(587020285), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If DatabaseHelpers.EnsureUniqueRecord(CLng(pcaiva.Text)) = -1 Then
                    MessageBox.Show(StringResources.GetString(587036665), ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    pcaiva.Value = Nothing
                    If ReportDataBridge.IsGridVisible Then
                        ' Rows are walked from the bottom up so that removing one does not shift
                        ' rows the loop has still to check.
                        For k = ReportForm4.Grid.Rows.Count - 1 To 1 Step -1
                            If CInt(ReportForm4.Grid(k, 0)) = RecordId Then
                                ReportForm4.Grid.Rows.Remove(k)
                            End If
                        Next
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub pcrdateChanged(sender As Object, e As EventArgs) Handles pcrdate.TextChanged
        ' Setting this enables Save's date-only update path, and loading a record clears it again.
        ItemUnTagged = True
    End Sub

    ''' <summary>
    ''' btnAddRecord_ removes the selected grid row after confirmation, marks the grid as changed
    ''' and recomputes the balance. An error, for example with no valid row selected, is ignored.
    ''' </summary>
    Private Sub btnFlexRowDelete(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRecord_.Click
        Try
            If MessageBox.Show(StringResources.GetString(587070711), ReportDataBridge.MessageCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                FlexEdit.RemoveItem(FlexEdit.Row)
                AddingRowsActive = True
                CalcSumTotalLine()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A negative balance means column 3 exceeds column 2, so the shortfall is added to pcvalor;
    ''' for example, a balance of -40 turns 0 into 40.
    ''' </summary>
    Private Sub pcvalorFocus(sender As Object, e As EventArgs) Handles pcvalor.GotFocus
        If CDbl(pcaubclas.Text) < 0 Then
            pcvalor.Value = CDbl(pcvalor.Text) - CDbl(pcaubclas.Text)
        End If
    End Sub

    ''' <summary>
    ''' A positive balance is added to Totlal; for example, 25 turns 0 into 25, which brings the
    ''' grid to zero once the row is saved.
    ''' </summary>
    Private Sub TotlalFocus(sender As Object, e As EventArgs) Handles Totlal.GotFocus
        If CDbl(pcaubclas.Text) > 0 Then
            Totlal.Value = CDbl(Totlal.Text) + CDbl(pcaubclas.Text)
        End If
    End Sub

    ''' <summary>
    ''' Copies the description of the last grid row into pcacomb.
    ''' </summary>
    Private Sub AutoPickDescription(sender As Object, e As EventArgs)
        If FlexEdit.Rows.Count > 1 Then
            pcacomb.Text = CStr(FlexEdit(FlexEdit.Rows.Count - 1, 1))
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the description to pcvalor.
    ''' </summary>
    Private Sub descriptionKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            pcvalor.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on to Totlal. The keypad plus key opens CalculatorForm, seeded with the current
    ''' amount and a resource text naming the field to copy back to.
    ''' </summary>
    Private Sub RowAddSelectAdapter(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles pcvalor.KeyDown
        If e.KeyCode = Keys.Enter Then
            Totlal.Focus()
        ElseIf e.KeyCode = Keys.Add Then
            CalculatorForm.Show()
            If pcvalor.Text <> String.Empty Then
                CalculatorForm.DisplayLabel.Text = CStr(CDbl(pcvalor.Text))
                CalculatorForm._operands(0) = CDbl(pcvalor.Text)
                CalculatorForm._copyTarget = StringResources.GetString(587021857)
                CalculatorForm.DisplayLabel.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to ButSave, which ends the keyboard entry chain. Plus opens the calculator for
    ''' Totlal, as for pcvalor.
    ''' </summary>
    Private Sub roupingSelectionAdapter(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles Totlal.KeyDown
        If e.KeyCode = Keys.Enter Then
            ButSave.Focus()
        ElseIf e.KeyCode = Keys.Add Then
            CalculatorForm.Show()
            If Totlal.Text <> String.Empty Then
                CalculatorForm.DisplayLabel.Text = CStr(CDbl(Totlal.Text))
                CalculatorForm._operands(0) = CDbl(Totlal.Text)
                CalculatorForm._copyTarget = StringResources.GetString(587021875)
                CalculatorForm.DisplayLabel.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' btnUntagRecord prints the grid in portrait with a left margin of 90 in the page settings'
    ''' units, using the printer chosen in PrintDialog1. It fits the grid to the page width and
    ''' builds a header from the report header, the record number and the formatted date.
    ''' </summary>
    Private Sub PrintItemheader(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUntagRecord.Click
        Try
            Dim OnesDocument As Printing.PrintDocument
            OnesDocument = FlexEdit.PrintParameters.PrintDocument
            With OnesDocument.DefaultPageSettings
                .Landscape = False
                .Margins.Left = 90
                PrintDialog1.Reset()
                PrintDialog1.Document = OnesDocument
                PrintDialog1.AllowSomePages = True
                If PrintDialog1.ShowDialog() = DialogResult.OK Then
                    Me.Cursor = Cursors.WaitCursor
                    .PrinterSettings = PrintDialog1.PrinterSettings
                    FlexEdit.PrintParameters.HeaderFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                    FlexEdit.PrintParameters.FooterFont = New Font("Tahoma Black", 8, FontStyle.Italic)
                    FlexEdit.PrintGrid(StringResources.GetString(587013732),
                        C1.Win.C1FlexGrid.PrintGridFlags.FitToPageWidth Or C1.Win.C1FlexGrid.PrintGridFlags.ShowPrintDialog,
                        ReportDataBridge.ReportHeader + StringResources.GetString(587070627) + pcaiva.Text +
                        StringResources.GetString(587070647) + Format(pcrdate.Value, StringResources.GetString(587010999)),
                        StringResources.GetString(587011007))
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, ReportDataBridge.MessageCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub AddNewFlexRow(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ComboTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Combo1.TextChanged
    End Sub

    ''' <summary>
    ''' Enter with numeric text looks for the entry whose column 1 equals it and shows that entry's
    ''' column 0 instead, keeping focus. If the result is still numeric, a further Enter repeats the
    ''' lookup instead of moving on. Non-numeric text moves on to pcvalor. Plus opens ItemListForm,
    ''' and SuppressKeyPress keeps the '+' out of the text.
    ''' </summary>
    Private Sub navigateN(sender As Object, e As KeyEventArgs) Handles pcacomb.KeyDown
        Dim I As Integer = 0
        With pcacomb
            If e.KeyCode = Keys.Enter Then
                If IsNumeric(.Text) Then
                    For I = 0 To .ListCount - 1
                        If .Text = .GetItemText(I, 1) Then
                            .Text = .GetItemText(I, 0)
                            Exit For
                        End If
                    Next
                Else
                    pcvalor.Focus()
                End If
            ElseIf e.KeyCode = Keys.Add Then
                ItemListForm.Show()
                e.SuppressKeyPress = True
            End If
        End With
    End Sub

    Private Sub AddNewFlexRowN(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub searchDetailFromKey1(ByVal sender As Object, ByVal e As EventArgs) Handles pcvalor.TextChanged
    End Sub

    Private Sub TotlalTextChanged(sender As Object, e As EventArgs) Handles Totlal.TextChanged
    End Sub

    Private Sub Helps(sender As Object, e As EventArgs) Handles btnHelp_.Click
        ' Opens the help file named by one resource text at the topic given by another.
        Help.ShowHelp(Me, StringResources.GetString(587011206), HelpNavigator.TopicId, StringResources.GetString(587070599))
    End Sub

End Class
